' Realigns the MySQL data database through ConnessioneDBMySql_Dati after its tables have been
' filled. The pattern repeats stage by stage: a query is read with a MySqlDataReader, UPDATE,
' DELETE or INSERT text is built from it, and the reader is closed before the accumulated
' statements are sent with ExecuteNonQuery. The reader has to be closed first because every step
' shares the same command and connection. ModificaDati runs the stages in a fixed order and ends
' by calling RiallineaCampiAnagrafica once for each destination column. RiallineaCampiAnagrafica
' folds each registry's destination values into one pipe-delimited string, and
' RiallineaValoriCampiCombo fills TabellaDatiCombo from distinct free-field values read over OLE
' DB from ConnessioneDBOrigine.
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Steps run in this order: numeric sort keys for registry codes, warehouse quantities, codes
    ''' for destinations that lack one, payment data copied onto due dates, IVA register labels, IVA
    ''' summary types, zero quantities turned into NULL, fixed defaults, and then the realignment
    ''' helpers. Each stage closes its reader before it writes, because CMyS is reused throughout.
    ''' </summary>
    Public Sub ModificaDati()
        Dim CMyS As New MySqlCommand
        Dim TabellaSettoriMerceologici As DataTable
        Dim TabellaDestinazioni As DataTable
        Dim TabellaCondizioniPagamenti As DataTable
        Dim Indice As Integer
        Dim TotaleIndici As Integer
        Dim Messaggio As String
        Dim Progressivo As Integer
        Dim Stringa As String
        Dim Comando As String
        Dim RsMySql As MySqlDataReader
        Dim Totale As Integer
        Dim Trovato As Boolean
        ' Each slot holds one batch of up to 100 semicolon-separated statements. The execution
        ' loops stop at the first empty slot, so batches must fill the slots from index 1 with no
        ' gaps.
        Dim RigaEseguita(1000) As String
        Dim RigaScadenzeEseguita(10000) As String
        Dim Id As Integer
        Dim IdCorrente As Integer
        Dim Somma As Integer
        Dim NumeroRecord As Integer
        Dim Inserito As Boolean
        Dim ListaInserite As String

        ListaInserite = ""
        Totale = 0
        Progressivo = 0
        NumeroRecord = 0
        Somma = 0


        ' Index 0 is never used, since every fill and execution loop starts at 1.
        For Indice = 1 To 1000
            RigaEseguita(Indice) = ""
        Next Indice

        ' Totale is used only to recognise the last, partial batch of the loop that follows.
        Comando = "Select count(*) as TotaleAnagrafiche From TabellaAnagrafiche WHERE Indice > 0 "
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati

        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            RsMySql.Read()

            If Not IsDBNull(RsMySql.Item("TotaleAnagrafiche")) Then
                Totale = (RsMySql.Item("TotaleAnagrafiche"))
            Else
                Totale = 0
            End If

        Else
            Totale = 0
        End If
        RsMySql.Close()


        ' Each code shorter than 20 characters is turned by ConvertiInNumero into a numeric value
        ' and written to OrdinamentoNumerico, which gives the registry a number to sort on.
        Comando = "Select Indice,Codice from TabellaAnagrafiche where LENGTH(Codice) < 20 "
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati
        RsMySql = CMyS.ExecuteReader

        ListaInserite = ""
        If RsMySql.HasRows Then
            Do While RsMySql.Read()
                ListaInserite = ListaInserite & "UPDATE TabellaAnagrafiche SET OrdinamentoNumerico = " & Str(ConvertiInNumero(RsMySql.Item("Codice"))) & " Where Indice =" & RsMySql.Item("Indice") & ";"
                Progressivo = Progressivo + 1
                NumeroRecord = NumeroRecord + 1

                ' A batch is stored in the first free slot after every 100th statement. For
                ' example, with Totale = 250, batches are stored at statement 100 and statement
                ' 200.
                If Progressivo Mod 100 = 0 Then
                    For Indice = 1 To 1000
                        If RigaEseguita(Indice) = "" Then
                            RigaEseguita(Indice) = ListaInserite
                            Somma = Somma + 1
                            Exit For
                        End If
                    Next
                    ListaInserite = ""
                    NumeroRecord = 0
                Else
                    ' This handles the tail after the last full hundred. With Totale = 250, Totale
                    ' Mod 100 = 50, so the remainder is stored once Progressivo passes 200 and
                    ' NumeroRecord reaches 50, which happens at statement 250.
                    If Progressivo > Totale - (Totale Mod 100) And NumeroRecord = Totale Mod 100 Then
                        For Indice = 1 To 1000
                            If RigaEseguita(Indice) = "" Then
                                RigaEseguita(Indice) = ListaInserite
                                Somma = Somma + 1
                                Exit For
                            End If
                        Next
                        ListaInserite = ""
                        NumeroRecord = 0
                    End If
                End If
            Loop
        End If
        RsMySql.Close()

        ' Batches run in slot order, one command each. DoEvents lets the form repaint between
        ' batches.
        For Indice = 1 To 1000
            If RigaEseguita(Indice) <> "" Then
                CMyS.CommandText = RigaEseguita(Indice)
                CMyS.Connection = ConnessioneDBMySql_Dati
                CMyS.ExecuteNonQuery()
                CMyS.Dispose()

                System.Windows.Forms.Application.DoEvents()
            Else
                Exit For
            End If

        Next Indice

        ' With a single warehouse, every article's Qta is copied into the first warehouse column
        ' and that warehouse is flagged.
        If TotaleMagazziniInDatabaseDaImportare = 1 Then
            CMyS.CommandText = "UPDATE TabellaArticoli SET QtaMagazzino01 = Qta, Magazzino01 = 1 ;"
            CMyS.Connection = ConnessioneDBMySql_Dati
            CMyS.ExecuteNonQuery()
            CMyS.Dispose()

        End If

        ' This in-memory list of destination codes already in use lets the assignment below skip
        ' codes that are taken, without querying the database for each candidate.
        TabellaDestinazioni = New DataTable
        TabellaDestinazioni.Columns.Add("Codice", Type.GetType("System.String"))

        g_Comando = "Select CodiceDestinazione From TabellaDestinazioniAnagrafica "
        CMyS.CommandText = g_Comando
        CMyS.Connection = ConnessioneDBMySql_Dati
        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            Do While RsMySql.Read
                TabellaDestinazioni.Rows.Add(RsMySql.Item("CodiceDestinazione"))

            Loop
        End If
        RsMySql.Close()

        TabellaCondizioniPagamenti = New DataTable
        TabellaCondizioniPagamenti.TableName = "Pagamenti"
        TabellaCondizioniPagamenti.Columns.Add("Codice", Type.GetType("System.String"))
        TabellaCondizioniPagamenti.Columns.Add("Tipo", Type.GetType("System.String"))

        g_Comando = "Select Codice, TipoRiba, TipoBonificoBancario From TabellaPagamenti "
        CMyS.CommandText = g_Comando
        CMyS.Connection = ConnessioneDBMySql_Dati

        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            Do While RsMySql.Read
                ' TipoRiba is checked first, so a condition with both flags set is classed as
                ' "Riba". A condition with neither flag gets an empty type.
                If RsMySql.Item("TipoRiba") = 1 Then
                    TabellaCondizioniPagamenti.Rows.Add(RsMySql.Item("Codice"), "Riba")
                Else
                    If RsMySql.Item("TipoBonificoBancario") = 1 Then
                        TabellaCondizioniPagamenti.Rows.Add(RsMySql.Item("Codice"), "Bonifico")
                    Else
                        TabellaCondizioniPagamenti.Rows.Add(RsMySql.Item("Codice"), "")
                    End If
                End If
            Loop
        End If
        RsMySql.Close()

        ListaInserite = ""
        ' Indice is the candidate number for new destination codes. It starts at 1 and is never
        ' reset during the assignment, so each search resumes from the last code given out.
        Indice = 1


        ' Destinations without a code are handled in Indice order, so codes are handed out in the
        ' order the rows were stored.
        Comando = "Select * From TabellaDestinazioniAnagrafica WHERE CodiceDestinazione = '' or CodiceDestinazione IS NULL ORDER BY Indice"
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati

        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            Do While RsMySql.Read
                ' The loop moves Indice forward while "D" plus Indice formatted to four digits is
                ' already in the list, and leaves at the first free code. For example, if D0001
                ' and D0002 exist, the first blank destination gets D0003.
                Do While Not Trovato
                    Trovato = False
                    Inserito = False

                    For IdCorrente = 0 To TabellaDestinazioni.Rows.Count - 1
                        If (TabellaDestinazioni.Rows(IdCorrente)("Codice").ToString = ("D" & Format(Indice, "0000"))) Then
                            Inserito = True
                            Trovato = False
                            Exit For

                        End If
                    Next

                    If Inserito Then
                        Indice = Indice + 1
                    Else
                        Exit Do
                    End If
                Loop

                ListaInserite = ListaInserite & "UPDATE TabellaDestinazioniAnagrafica SET "
                ListaInserite = ListaInserite & "CodiceDestinazione = 'D" & Format(Indice, "0000") & "' "
                ListaInserite = ListaInserite & " WHERE Indice = " & RsMySql.Item("Indice") & "; "

                ' The new code is added to the list so that later rows in this loop cannot receive
                ' it again.
                TabellaDestinazioni.Rows.Add("D" & Format(Indice, "0000"))
            Loop
        End If
        RsMySql.Close()

        ' All destination code updates go in one command.
        If ListaInserite <> "" Then
            CMyS.CommandText = ListaInserite
            CMyS.Connection = ConnessioneDBMySql_Dati
            CMyS.ExecuteNonQuery()
            CMyS.Dispose()

        End If

        ListaInserite = ""
        Totale = 0
        Progressivo = 0
        NumeroRecord = 0
        Somma = 0

        For Indice = 1 To 10000
            RigaScadenzeEseguita(Indice) = ""
        Next Indice

        ' Totale counts the due dates whose document has a payment code. It plays the same
        ' tail-detection role as the registry count above.
        Comando = "Select COUNT(*) as Somma From TabellaScadenzeDocumenti INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaScadenzeDocumenti.IndiceDocumento WHERE TabellaDocumenti.CodicePagamento <> '' "
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati

        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            RsMySql.Read()

            If Not IsDBNull(RsMySql.Item("Somma")) Then
                Totale = (RsMySql.Item("Somma"))
            Else
                Totale = 0
            End If
        Else
            Totale = 0
        End If
        RsMySql.Close()

        ' The join returns one row per due date, but each UPDATE targets every due date of the
        ' document. A document with several instalments therefore produces several identical
        ' statements.
        Comando = "Select TabellaDocumenti.Indice as Indice, TabellaDocumenti.CodicePagamento as CodicePagamento, TabellaDocumenti.Pagamento as Pagamento From TabellaScadenzeDocumenti INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaScadenzeDocumenti.IndiceDocumento WHERE TabellaDocumenti.CodicePagamento <> '' "
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati

        RsMySql = CMyS.ExecuteReader

        If RsMySql.HasRows Then
            Do While RsMySql.Read
                ListaInserite = ListaInserite & "UPDATE TabellaScadenzeDocumenti SET "
                ListaInserite = ListaInserite & "CodicePagamento = '" & MySqlHelper.EscapeString(RsMySql.Item("CodicePagamento").ToString) & "', "
                ListaInserite = ListaInserite & "DescrizionePagamento = '" & ConvertiInStringa(RsMySql.Item("Pagamento")) & "', "

                Dim PagamentiTrovati() As DataRow

                ' The payment code is matched against the in-memory conditions table. Only the
                ' first matching row supplies TipoPagamento, and an unknown code leaves it empty.
                PagamentiTrovati = TabellaCondizioniPagamenti.Select("Codice = '" & ConvertiInStringa(RsMySql.Item("CodicePagamento")) & "'")

                If PagamentiTrovati.Count > 0 Then
                    Dim CampoPagamento As DataRow

                    For Each CampoPagamento In PagamentiTrovati
                        ListaInserite = ListaInserite & "TipoPagamento = '" & ConvertiInStringa(CampoPagamento.Item("Tipo")) & "' "
                        Exit For
                    Next
                Else
                    ListaInserite = ListaInserite & "TipoPagamento = '' "
                End If

                ListaInserite = ListaInserite & "WHERE IndiceDocumento = " & RsMySql.Item("Indice") & "; "


                Progressivo = Progressivo + 1
                NumeroRecord = NumeroRecord + 1

                ' Batches use the same 100-statement rule and the same tail rule as the registry
                ' pass. Each batch goes into the first empty slot of RigaEseguita.
                If Progressivo Mod 100 = 0 Then
                    For Indice = 1 To 1000
                        If RigaEseguita(Indice) = "" Then
                            RigaEseguita(Indice) = ListaInserite
                            Somma = Somma + 1
                            Exit For
                        End If
                    Next
                    ListaInserite = ""
                    NumeroRecord = 0
                Else
                    If Progressivo > Totale - (Totale Mod 100) And NumeroRecord = Totale Mod 100 Then
                        For Indice = 1 To 1000
                            If RigaEseguita(Indice) = "" Then
                                RigaEseguita(Indice) = ListaInserite
                                Somma = Somma + 1
                                Exit For
                            End If
                        Next
                        ListaInserite = ""
                        NumeroRecord = 0
                    End If
                End If
            Loop
        End If
        RsMySql.Close()

        ' Execution again stops at the first empty slot.
        For Indice = 1 To 10000
            If RigaEseguita(Indice) <> "" Then
                CMyS.CommandText = RigaEseguita(Indice)
                CMyS.Connection = ConnessioneDBMySql_Dati
                CMyS.ExecuteNonQuery()
                CMyS.Dispose()

                System.Windows.Forms.Application.DoEvents()
            Else
                Exit For
            End If

        Next Indice


        ListaInserite = ""



        ' This selects only document types with an IVA register that create a credit or a debit,
        ' through their linked document parameters.
        Comando = "Select * From TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE RegistroIva <> '' and (CreaCredito = 1 or CreaDebito = 1) "
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati

        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            Do While RsMySql.Read
                ListaInserite = ListaInserite & "UPDATE TabellaTipiDiDocumenti SET "

                ' The plain register becomes a signed label. A credit maps to 'Vendite +' for the
                ' company's own documents and to 'Acquisti -' for documents from third parties
                ' (DocumentoDaTerzi <> 0). A debit maps to 'Vendite -' and 'Acquisti +'
                ' respectively.
                If RsMySql.Item("RegistroIva") = "Vendite" Or RsMySql.Item("RegistroIva") = "Acquisti" Then
                    If RsMySql.Item("CreaCredito") = 1 Then

                        If RsMySql.Item("DocumentoDaTerzi") = 0 Then
                            ListaInserite = ListaInserite & "RegistroIva = 'Vendite +' "
                        Else
                            ListaInserite = ListaInserite & "RegistroIva = 'Acquisti -' "
                        End If
                    End If

                    If RsMySql.Item("CreaDebito") = 1 Then
                        If RsMySql.Item("DocumentoDaTerzi") = 0 Then
                            ListaInserite = ListaInserite & "RegistroIva = 'Vendite -' "
                        Else
                            ListaInserite = ListaInserite & "RegistroIva = 'Acquisti +' "
                        End If
                    End If

                End If

                ' Corrispettivi always maps to the sales label, with + for a credit and - for a
                ' debit.
                If RsMySql.Item("RegistroIva") = "Corrispettivi" Then
                    If RsMySql.Item("CreaCredito") = 1 Then
                        ListaInserite = ListaInserite & "RegistroIva = 'Corrispettivi (Vendite) +' "
                    End If
                    If RsMySql.Item("CreaDebito") = 1 Then
                        ListaInserite = ListaInserite & "RegistroIva = 'Corrispettivi (Vendite) -' "
                    End If

                End If

                ListaInserite = ListaInserite & "WHERE Indice = " & RsMySql.Item("Indice") & "; "


            Loop
        End If
        RsMySql.Close()

        ' All document-type updates go in one command.
        If ListaInserite <> "" Then
            CMyS.CommandText = ListaInserite
            CMyS.Connection = ConnessioneDBMySql_Dati
            CMyS.ExecuteNonQuery()
            CMyS.Dispose()

        End If


        ListaInserite = ""

        Comando = "Select * From TabellaRiepilogoIva Where Indice > 0 "
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati

        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            Do While RsMySql.Read

                ' A quarterly summary clears Mese and a monthly one clears Trimestre. If both
                ' flags are set, the Mensile statement comes later in the batch, so Tipo ends as
                ' 'Mensile' with both period fields cleared.
                If RsMySql.Item("Trimestrale") = 1 Then
                    ListaInserite = ListaInserite & "UPDATE TabellaRiepilogoIva SET "
                    ListaInserite = ListaInserite & "Tipo = 'Trimestrale', "
                    ListaInserite = ListaInserite & "Mese = '' "
                    ListaInserite = ListaInserite & "WHERE Indice = " & RsMySql.Item("Indice") & "; "
                End If

                If RsMySql.Item("Mensile") = 1 Then
                    ListaInserite = ListaInserite & "UPDATE TabellaRiepilogoIva SET "
                    ListaInserite = ListaInserite & "Tipo = 'Mensile', "
                    ListaInserite = ListaInserite & "Trimestre = '' "
                    ListaInserite = ListaInserite & "WHERE Indice = " & RsMySql.Item("Indice") & "; "
                End If

            Loop
        End If
        RsMySql.Close()

        If ListaInserite <> "" Then
            CMyS.CommandText = ListaInserite
            CMyS.Connection = ConnessioneDBMySql_Dati
            CMyS.ExecuteNonQuery()
            CMyS.Dispose()

        End If


        ' A zero in any quantity column of the stock movements becomes NULL. The six statements
        ' run together in one command.
        ListaInserite = "UPDATE TabellaMovimentiArticoli SET Qta = Null WHERE Qta = 0 and Qta IS NOT NULL; "
        ListaInserite = ListaInserite & "UPDATE TabellaMovimentiArticoli SET Carica = Null WHERE Carica = 0 and Carica IS NOT NULL; "
        ListaInserite = ListaInserite & "UPDATE TabellaMovimentiArticoli SET Scarica = Null WHERE Scarica = 0 and Scarica IS NOT NULL; "
        ListaInserite = ListaInserite & "UPDATE TabellaMovimentiArticoli SET Impegna = Null WHERE Impegna = 0 and Impegna IS NOT NULL; "
        ListaInserite = ListaInserite & "UPDATE TabellaMovimentiArticoli SET OrdinaPerCliente = Null WHERE OrdinaPerCliente = 0 and OrdinaPerCliente IS NOT NULL; "
        ListaInserite = ListaInserite & "UPDATE TabellaMovimentiArticoli SET OrdinaAFornitore = Null WHERE OrdinaAFornitore = 0 and OrdinaAFornitore IS NOT NULL; "

        CMyS.CommandText = ListaInserite
        CMyS.Connection = ConnessioneDBMySql_Dati
        CMyS.ExecuteNonQuery()
        CMyS.Dispose()


        ' Mobile device users with no warehouse get '01'. The LEFT length of 13 matches the length
        ' of the 'F_PrimoAvvio_' prefix, so every variable with that prefix is removed. Every
        ' configuration row gets the 'Zip - DLL' compression method.
        ListaInserite = "UPDATE TabellaUtentiDispositiviMobili SET CodiceMagazzino = '01' WHERE CodiceMagazzino = '' or CodiceMagazzino IS NULL; "
        ListaInserite = ListaInserite & "DELETE from TabellaVariabili where left(NomeVariabile,13) = 'F_PrimoAvvio_';"
        ListaInserite = ListaInserite & "UPDATE TabellaConfigurazioni SET MetodoDiCompressioneFile = 'Zip - DLL' WHERE Indice > 0;"



        CMyS.CommandText = ListaInserite
        CMyS.Connection = ConnessioneDBMySql_Dati
        CMyS.ExecuteNonQuery()
        CMyS.Dispose()

        ' These calls run only after all the updates above have been sent, so they work on the
        ' realigned data.
        RiallineaCampoBloccaDocumento()

        ' Each column name is used as a column of both TabellaDestinazioniAnagrafica and
        ' TabellaAnagrafiche, so it must exist in both tables.
        RiallineaCampiAnagrafica("CodiceDestinazione")
        RiallineaCampiAnagrafica("RagioneSocialeDestinazione")
        RiallineaCampiAnagrafica("IndirizzoDestinazione")
        RiallineaCampiAnagrafica("CapDestinazione")
        RiallineaCampiAnagrafica("ComuneDestinazione")
        RiallineaCampiAnagrafica("ProvinciaDestinazione")
        RiallineaCampiAnagrafica("StatoDestinazione")
        RiallineaCampiAnagrafica("TelefonoDestinazione")
        RiallineaCampiAnagrafica("ZonaDestinazione")
        RiallineaValoriCampiCombo()


        CopiaTabellaRiparazioni(g_PartitaIvaAccountCliente)
    End Sub

    ''' <summary>
    ''' The values of CampoTMP from all destinations of a registry are combined into one string such
    ''' as "|Roma|Milano|" and written into the column of the same name on TabellaAnagrafiche.
    ''' CampoTMP is inserted into the SQL text as it is.
    ''' </summary>
    Public Sub RiallineaCampiAnagrafica(CampoTMP As String)
        Dim CMyS As New MySqlCommand
        Dim Comando As String
        Dim Listainserite As String
        Dim RsMySql As MySqlDataReader
        Dim IndiceAnagrafica As String
        Dim IndiceAnagraficaPrecedente As String
        Dim Cliente As String

        Listainserite = ""
        IndiceAnagrafica = ""
        IndiceAnagraficaPrecedente = ""
        Cliente = ""

        ' Grouping on both columns gives each distinct non-empty value once per registry, and MIN
        ' returns the grouped IndiceAnagrafica itself. ORDER BY keeps each registry's rows
        ' together, but the order of values inside a registry is not fixed by the query.
        Comando = "Select MIN(IndiceAnagrafica) as IndiceAnagrafica, " & CampoTMP & " From TabellaDestinazioniAnagrafica Where " & CampoTMP & " <> '' GROUP BY IndiceAnagrafica, " & CampoTMP & " ORDER BY IndiceAnagrafica"
        CMyS.CommandText = Comando
        CMyS.Connection = ConnessioneDBMySql_Dati
        RsMySql = CMyS.ExecuteReader
        If RsMySql.HasRows Then
            Do While RsMySql.Read

                IndiceAnagrafica = RsMySql.Item("IndiceAnagrafica")

                ' An empty IndiceAnagraficaPrecedente marks the first row. The first value opens
                ' the string as "|value|", and each later value of the same registry appends
                ' "value|".
                If IndiceAnagrafica = IndiceAnagraficaPrecedente Or IndiceAnagraficaPrecedente = "" Then
                    If Cliente = "" Then
                        Cliente = "|" & RsMySql.Item(CampoTMP) & "|"
                    Else
                        Cliente = Cliente & RsMySql.Item(CampoTMP) & "|"
                    End If
                Else
                    ' When the registry changes, the finished string is written to the previous
                    ' registry and a new string is started for the current one.
                    Listainserite = Listainserite & "UPDATE TabellaAnagrafiche SET "
                    Listainserite = Listainserite & "" & CampoTMP & " = '" & ConvertiInStringa(Cliente) & "' "
                    Listainserite = Listainserite & "WHERE Indice = " & IndiceAnagraficaPrecedente & "; "

                    Cliente = "|" & RsMySql.Item(CampoTMP) & "|"
                End If
                IndiceAnagraficaPrecedente = IndiceAnagrafica
            Loop

            ' The last registry has no following change to trigger its write, so it is written
            ' after the loop. This runs only when the query returned rows.
            Listainserite = Listainserite & "UPDATE TabellaAnagrafiche SET "
            Listainserite = Listainserite & "" & CampoTMP & " = '" & ConvertiInStringa(Cliente) & "' "
            Listainserite = Listainserite & "WHERE Indice = " & IndiceAnagraficaPrecedente & "; "
        End If
        RsMySql.Close()

        If Listainserite <> "" Then
            CMyS.CommandText = Listainserite
            CMyS.Connection = ConnessioneDBMySql_Dati
            CMyS.ExecuteNonQuery()
            CMyS.Dispose()
        End If

    End Sub


    ''' <summary>
    ''' The source database is read through ConnessioneDBOrigine, and the result is inserted into
    ''' the MySQL TabellaDatiCombo in one batch. Rows are not deleted from TabellaDatiCombo first.
    ''' </summary>
    Public Sub RiallineaValoriCampiCombo()
        Dim CMyS As New MySqlCommand
        Dim CNetVec As New OleDb.OleDbCommand
        Dim Comando As String
        Dim Listainserite As String
        Dim RsVb6 As OleDb.OleDbDataReader
        Dim DescrizioneCampo As String
        Dim NumeroRiga As Integer
        Dim Filtro As String
        Dim Campo As Integer

        Filtro = ""
        Listainserite = ""
        NumeroRiga = 0

        For Campo = 1 To 9
            ' Empty strings are excluded, and GROUP BY gives each value once. The values come back
            ' sorted, so NumeroRiga follows that sort order.
            Comando = " Select Campo" & Campo & " from TabellaAnagrafiche where Campo" & Campo & " <> '' GROUP BY Campo" & Campo & " ORDER by Campo" & Campo & " "

            CNetVec.CommandText = Comando
            CNetVec.Connection = ConnessioneDBOrigine
            RsVb6 = CNetVec.ExecuteReader
            ' NumeroRiga restarts at 1 for each field. For example, if Campo3 holds "Blu" and
            ' "Rosso", the rows are (1, 'Campo3_Anagrafica', 'Blu') and (2, 'Campo3_Anagrafica',
            ' 'Rosso').
            NumeroRiga = 0
            If RsVb6.HasRows Then
                Do While RsVb6.Read

                    NumeroRiga = NumeroRiga + 1
                    DescrizioneCampo = ""

                    ' Values longer than 100 characters are cut to their first 100 characters.
                    ' Shorter values are kept whole.
                    If RsVb6.Item("Campo" & Campo.ToString).ToString.Length > 100 Then
                        DescrizioneCampo = RsVb6.Item("Campo" & Campo.ToString).ToString.Substring(0, 100)
                    Else
                        DescrizioneCampo = RsVb6.Item("Campo" & Campo)
                    End If

                    Listainserite = Listainserite & "INSERT INTO TabellaDatiCombo (NumeroRiga, RiferimentoCombo, Descrizione) "
                    Listainserite = Listainserite & "VALUES ("
                    Listainserite = Listainserite & "" & NumeroRiga & ", "
                    Listainserite = Listainserite & "'Campo" & Campo.ToString & "_Anagrafica', "
                    Listainserite = Listainserite & "'" & ConvertiInStringa(DescrizioneCampo) & "' "
                    Listainserite = Listainserite & "); "
                Loop
            End If
            RsVb6.Close()
        Next

        ' Articles contribute Campo1 to Campo5, tagged '_Articolo' so they stay separate from the
        ' registry lists of the same field number.
        For Campo = 1 To 5
            Comando = " Select Campo" & Campo & " from TabellaArticoli where Campo" & Campo & " <> '' GROUP BY Campo" & Campo & " ORDER by Campo" & Campo & " "

            CNetVec.CommandText = Comando
            CNetVec.Connection = ConnessioneDBOrigine
            RsVb6 = CNetVec.ExecuteReader
            NumeroRiga = 0
            If RsVb6.HasRows Then
                Do While RsVb6.Read

                    NumeroRiga = NumeroRiga + 1
                    DescrizioneCampo = ""

                    If RsVb6.Item("Campo" & Campo.ToString).ToString.Length > 100 Then
                        DescrizioneCampo = RsVb6.Item("Campo" & Campo.ToString).ToString.Substring(0, 100)
                    Else
                        DescrizioneCampo = RsVb6.Item("Campo" & Campo)
                    End If

                    Listainserite = Listainserite & "INSERT INTO TabellaDatiCombo (NumeroRiga, RiferimentoCombo, Descrizione) "
                    Listainserite = Listainserite & "VALUES ("
                    Listainserite = Listainserite & "" & NumeroRiga & ", "
                    Listainserite = Listainserite & "'Campo" & Campo.ToString & "_Articolo', "
                    Listainserite = Listainserite & "'" & ConvertiInStringa(DescrizioneCampo) & "' "
                    Listainserite = Listainserite & "); "
                Loop
            End If
            RsVb6.Close()
        Next


        ' All inserts for the fourteen fields are sent as one command, and only when at least one
        ' value was found.
        If Listainserite <> "" Then
            CMyS.CommandText = Listainserite
            CMyS.Connection = ConnessioneDBMySql_Dati
            CMyS.ExecuteNonQuery()
            CMyS.Dispose()
        End If
    End Sub

End Class
