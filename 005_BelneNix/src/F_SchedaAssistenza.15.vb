' Saves the lines of a service card from the RigheAssistenza grid to MySQL and then writes the
' matching stock movements. SalvaRighe deletes the card's stored lines and movements, trims empty
' rows from the end of the grid, sends one batch of INSERTs for TabellaRigheSchedaAssistenza,
' queues the articles that move stock, and finally calls AggiornaTabellaMovimentiArticoli. That
' method turns rows whose NumColArticolo cell is 1 into TabellaMovimentiArticoli INSERTs, then
' runs stock realignment over every warehouse for the queued articles. Both methods share the
' g_Comando string, the ConnessioneDB connection and the form's controls.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

#Region "Const"
#End Region


#Region "Procedure Gestione Database"

    ''' <summary>
    ''' Salva le righe del DB
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SalvaRighe()

        Dim Comando As New MySqlCommand
        Dim i As Integer
        Dim k As Integer
        Dim CodiceArticolo As String
        Dim TipoMovimento As String
        Dim Quantita As Double
        Dim Qta As Double
        Dim Prezzo As Double
        Dim Ivato As Double
        Dim Imponibile As Double
        Dim Iva As Double
        Dim CodiceIva As String
        Dim ValoreIva As Double
        Dim Sconto1 As Double
        Dim Sconto2 As Double


        g_Comando = "DELETE from TabellaRigheSchedaAssistenza where IndiceSchedaAssistenza = " & Val(Indice.Text) & "; "

        ' The card's lines and its movements (matched by index and document code) are deleted
        ' first, so each save fully replaces them with the grid's current contents instead of
        ' updating rows one by one.
        g_Comando = "DELETE from TabellaRigheSchedaAssistenza where IndiceSchedaAssistenza = " & Val(Indice.Text) & ";  DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = '" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "';"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
        ' Lets the form process pending window messages after the delete round-trip, before the
        ' grid is edited below.
        Application.DoEvents()

        '-------------------------------------------------
        ' elimino le righe rimaste vuote alla fine
        '-------------------------------------------------
        If RigheAssistenza.RowCount > 1 Then
            ' Walks upward from the second-to-last row and removes rows whose cells 0, 1 and 3 are
            ' all blank, stopping at the first non-blank row. Row 0 is never removed because of
            ' the k > 0 test. Example: with RowCount 5, k starts at 3; if rows 3 and 2 are blank
            ' they go, and row 1 ends the loop.
            For i = 0 To RigheAssistenza.RowCount - 2
                If i = 0 Then
                    ' k is set only on the first pass and then counted down, because each RemoveAt
                    ' shifts the rows, so i cannot be used as the index.
                    k = RigheAssistenza.RowCount - i - 2
                Else
                    k = k - 1
                End If

                If RigheAssistenza.Rows(k).Cells(0).FormattedValue = "" And RigheAssistenza.Rows(k).Cells(1).FormattedValue = "" And RigheAssistenza.Rows(k).Cells(3).FormattedValue = "" And k > 0 Then
                    RigheAssistenza.Rows.RemoveAt(k)
                    RigheAssistenza.ClearSelection()
                Else
                    Exit For
                End If

            Next
        End If

        CodiceArticolo = ""

        g_Comando = ""
        ' The last grid row is never read, here or in AggiornaTabellaMovimentiArticoli, since both
        ' loops stop at RowCount - 2.
        For k = 0 To RigheAssistenza.RowCount - 2
            ' A row with a quantity but no warehouse gets the form's warehouse as "code -
            ' description". Only the first two characters are saved later, so "01 - ..." is stored
            ' as "01".
            If RigheAssistenza.Rows(k).Cells(NumColCodiceMagazzino).FormattedValue = "" And RigheAssistenza.Rows(k).Cells(3).FormattedValue <> "" Then RigheAssistenza.Rows(k).Cells(NumColCodiceMagazzino).Value = CodiceMagazzino.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzino.Text)

            CodiceArticolo = ConvertiInStringa(RigheAssistenza.Rows(k).Cells(0).Value)
            ' Values that could not be converted come back from ConvertiInNumeroPerDB as numbers,
            ' so every numeric column below can take them directly without quotes.
            Qta = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(3).Value)
            Prezzo = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(4).Value)
            TipoMovimento = RigheAssistenza.Rows(k).Cells(5).Value
            Sconto1 = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(6).Value)
            Sconto2 = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(7).Value)
            Quantita = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(9).Value)
            CodiceIva = ConvertiInStringa(RigheAssistenza.Rows(k).Cells(8).Value)
            Imponibile = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(NumColImponibile).Value)
            Iva = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(16).Value)
            Ivato = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(NumColIvato).Value)
            ValoreIva = TrovaValoreCodiceIva(CodiceIva)

            ' A negative price clears the row's article flag. The row is still saved, but it is
            ' neither queued for realignment below nor written as a movement, because
            ' AggiornaTabellaMovimentiArticoli only takes rows whose flag is 1.
            If Prezzo < 0 Then
                RigheAssistenza.Rows(k).Cells(NumColArticolo).Value = 0
            End If

            ' All INSERTs accumulate in g_Comando, each ending with ";", and are sent together
            ' after the loop.
            g_Comando = g_Comando & "INSERT INTO TabellaRigheSchedaAssistenza (IndiceSchedaAssistenza, CodiceSchedaAssistenza, TipoSchedaAssistenza, NumeroSchedaAssistenza, DataSchedaAssistenza, Codice, Descrizione, Descrizione255, UM, Qta, PrezzoUnitario, ScontoTEXT, Sconto1, Sconto2, CodiceIva, ValoreIva, Totale, Articolo, Scarica, CodiceAnagrafica, RagioneSociale, TotaleIva, TotaleIvato, Seriale, Imponibile, Iva, Ivato, CodiceMagazzino) "
            g_Comando = g_Comando & "VALUES ("
            ' Val returns the leading number of the text and 0 for non-numeric text, so a blank
            ' index is stored as 0.
            g_Comando = g_Comando & "" & Val(Indice.Text) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(TipoSchedaAssistenza.Text) & "', "
            g_Comando = g_Comando & "" & Val(NumeroSchedaAssistenza.Text) & ", "
            ' DateValue raises an exception for text that is not a date, so the card date must be
            ' valid before saving.
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaAssistenza.Text)) & "', "
            g_Comando = g_Comando & "'" & CodiceArticolo & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(RigheAssistenza.Rows(k).Cells(1).Value) & "',"
            ' Descrizione255 holds at most the first 255 characters of the displayed description,
            ' while Descrizione gets the full cell value.
            g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(RigheAssistenza.Rows(k).Cells(1).FormattedValue, 1, 255)) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RigheAssistenza.Rows(k).Cells(2).Value) & "',"
            ' Str always writes a period as the decimal separator whatever the regional settings,
            ' which keeps the numbers valid in the SQL text.
            g_Comando = g_Comando & "" & Str(Qta) & ","
            g_Comando = g_Comando & "" & Str(Prezzo) & ","
            ' ScontoTEXT receives the cell 5 text.
            g_Comando = g_Comando & "'" & ConvertiInStringa(RigheAssistenza.Rows(k).Cells(5).Value) & "',"
            ' A zero discount is stored as NULL, not 0, so 0 and an empty cell end up the same in
            ' the table.
            If Sconto1 <> 0 Then
                g_Comando = g_Comando & "" & Str(Sconto1) & ","
            Else
                g_Comando = g_Comando & "null,"
            End If
            If Sconto2 <> 0 Then
                g_Comando = g_Comando & "" & Str(Sconto2) & ","
            Else
                g_Comando = g_Comando & "null,"
            End If
            g_Comando = g_Comando & "'" & CodiceIva & "',"
            g_Comando = g_Comando & "" & Str(ValoreIva) & ","
            ' Totale takes the cell 9 value, Articolo the row's flag (0 after a negative price),
            ' and Scarica repeats the quantity from cell 3.
            g_Comando = g_Comando & "" & Str(Quantita) & ","
            g_Comando = g_Comando & "" & Val(RigheAssistenza.Rows(k).Cells(NumColArticolo).Value) & ","
            g_Comando = g_Comando & "" & Str(Qta) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "',"
            g_Comando = g_Comando & "" & Str(Iva) & ","
            g_Comando = g_Comando & "" & Str(Ivato) & ","

            ' The serial is trimmed and cut to 50 characters; the test measures the untrimmed
            ' length, so a serial of up to 50 characters plus surrounding spaces also ends up
            ' trimmed.
            If Len(RigheAssistenza.Rows(k).Cells(NumColSeriale).FormattedValue) > 50 Then
                g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(Trim(RigheAssistenza.Rows(k).Cells(NumColSeriale).FormattedValue), 1, 50)) & "', "
            Else
                g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(RigheAssistenza.Rows(k).Cells(NumColSeriale).FormattedValue)) & "', "
            End If

            g_Comando = g_Comando & "" & Str(Imponibile) & ","
            g_Comando = g_Comando & "" & Str(Iva) & ","
            g_Comando = g_Comando & "" & Str(Ivato) & ","
            g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(RigheAssistenza.Rows(k).Cells(NumColCodiceMagazzino).FormattedValue, 1, 2)) & "' "
            g_Comando = g_Comando & ");"

            ' The same article is added once for each row it appears on, so the queue can hold
            ' duplicates.
            If (ArticoloCheNonMovimentaMagazzino(CodiceArticolo) = False) And (Prezzo >= 0) Then

                DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(CodiceArticolo)

            End If

        Next


        '------------------------------------
        ' scrive sul database
        '------------------------------------
        If g_Comando <> "" Then

            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        '----------------------------------------
        ' Scrive movimento sulla Tabella Movimenti Articoli
        '----------------------------------------

        AggiornaTabellaMovimentiArticoli()

    End Sub

    ''' <summary>
    ''' Writes one TabellaMovimentiArticoli row per grid row whose NumColArticolo cell is 1 and
    ''' whose article moves stock, unless NonMovimentareMagazzino is checked. Then, if SalvaRighe
    ''' queued any articles, it runs stock realignment over each warehouse listed in
    ''' DataSetGenericoDiAppoggio.
    ''' </summary>
    Public Sub AggiornaTabellaMovimentiArticoli()

        Dim Comando As New MySqlCommand
        Dim ComandoAppoggio As String
        Dim Ritorno As MySqlDataReader
        Dim i As Integer
        Dim k As Integer
        Dim CodiceArticolo As String
        Dim TipoMovimento As String = ""
        Dim Qta As Double
        Dim Imponibile As Double
        Dim ValoreIva As Double
        Dim Sconto1 As Double
        Dim Sconto2 As Double
        Dim DataMovimento As String = ""
        Dim CodiceAnagraficaPredefinito As String
        Dim V_PrezzoTotale As Double

        ComandoAppoggio = ""
        ' Computed once and compared at each row to decide whether the customer code is written or
        ' left blank.
        CodiceAnagraficaPredefinito = CalcolaCodiceAnagrafica()

        '----------------------------------------
        ' recupero data iniziale movimento
        '-----------------------------------------
        g_Comando = "SELECT DataCreazione from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = '" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "'"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Ritorno = Comando.ExecuteReader

        ' Only the first row found is read; with no row, DataMovimento stays "" and the creation
        ' date falls back to today below.
        If Ritorno.HasRows Then
            Ritorno.Read()
            DataMovimento = Ritorno.Item("DataCreazione")
        End If

        Ritorno.Close()

        '-------------------------------
        ' Scrittura tabella movimenti articoli
        '-------------------------------
        If NonMovimentareMagazzino.Checked = False Then
            For k = 0 To RigheAssistenza.RowCount - 2

                CodiceArticolo = ConvertiInStringa(RigheAssistenza.Rows(k).Cells(0).Value)

                If RigheAssistenza.Rows(k).Cells(NumColArticolo).Value = 1 Then

                    If (ArticoloCheNonMovimentaMagazzino(CodiceArticolo) = False) And (V_PrezzoTotale >= 0) Then

                        Qta = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(3).Value)
                        ' TipoMovimento here holds the VAT code from cell 8; it gives the VAT rate
                        ' and goes into the CodiceIva column, while the TipoMovimento column gets
                        ' the fixed text 'Documento'.
                        TipoMovimento = ConvertiInStringa(RigheAssistenza.Rows(k).Cells(8).Value)
                        ValoreIva = TrovaValoreCodiceIva(TipoMovimento)
                        Sconto1 = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(6).Value)
                        Sconto2 = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(7).Value)
                        Imponibile = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(15).Value)
                        ' When prices include VAT, the cell 4 price has the VAT removed with the
                        ' rate from the code before the discounts are applied. The discounted unit
                        ' price goes into PrezzoUnitario and cell 15 goes into PrezzoTotale.
                        If IvaInclusa.Checked = True Then
                            V_PrezzoTotale = SottraiIva(ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(4).Value), ValoreIva)
                        Else
                            V_PrezzoTotale = ConvertiInNumeroPerDB(RigheAssistenza.Rows(k).Cells(4).Value)
                        End If


                        g_Comando = "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TotaleEvasi, TipoMovimento, DescrizioneDocumento) "
                        g_Comando = g_Comando & "VALUES ("
                        g_Comando = g_Comando & "" & Val(Indice.Text) & ", "

                        If IsDateCris(DataMovimento) = True Then
                            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataMovimento)) & "', "
                        Else
                            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                        End If

                        ' DataModifica is always today's date, unlike DataCreazione.
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(TipoSchedaAssistenza.Text) & "', "
                        g_Comando = g_Comando & "" & Val(NumeroSchedaAssistenza.Text) & ", "
                        g_Comando = g_Comando & "'', "
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaAssistenza.Text)) & "', "
                        g_Comando = g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "
                        ' A customer equal to the default code with no company name is stored with
                        ' an empty code.
                        If CodiceAnagrafica.Text = CodiceAnagraficaPredefinito And RagioneSociale.Text = "" Then
                            g_Comando = g_Comando & "'', "
                        Else
                            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "', "
                        End If
                        g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSociale.Text) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Indirizzo.Text) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Cap.Text) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Comune.Text) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Provincia.Text) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(PartitaIva.Text) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceFiscale.Text) & "', "
                        g_Comando = g_Comando & "'" & CodiceArticolo & "',"
                        g_Comando = g_Comando & "'" & ConvertiInStringa(RigheAssistenza.Rows(k).Cells(1).Value) & "',"
                        g_Comando = g_Comando & "'" & ConvertiInStringa(RigheAssistenza.Rows(k).Cells(2).Value) & "',"
                        g_Comando = g_Comando & "" & Str(Qta) & ","
                        g_Comando = g_Comando & "" & Str(CalcolaSconto(V_PrezzoTotale, Sconto1, Sconto2)) & ","
                        g_Comando = g_Comando & "" & Str(Imponibile) & ","
                        g_Comando = g_Comando & "'" & TipoMovimento & "',"
                        g_Comando = g_Comando & "" & Str(ValoreIva) & ","
                        ' The enclosing block already requires the box to be unchecked, so Scarica
                        ' always gets the quantity here; the Carica, Impegna and order columns
                        ' stay NULL.
                        If NonMovimentareMagazzino.Checked = False Then
                            g_Comando = g_Comando & "" & Str(Qta) & ","
                        Else
                            g_Comando = g_Comando & "Null,"
                        End If
                        g_Comando = g_Comando & "null,"
                        g_Comando = g_Comando & "null,"
                        g_Comando = g_Comando & "null,"
                        g_Comando = g_Comando & "null,"
                        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSchedaAssistenza.Text)) & "', "
                        g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(RigheAssistenza.Rows(k).Cells(NumColCodiceMagazzino).FormattedValue, 1, 2)) & "',"
                        g_Comando = g_Comando & "'',"
                        g_Comando = g_Comando & "Null, "
                        g_Comando = g_Comando & "Null, "
                        g_Comando = g_Comando & "'Documento', "
                        ' Builds a readable description as "code - type n° number del date" from
                        ' the card's header fields.
                        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceSchedaAssistenza.Text) & " - " & ConvertiInStringa(TipoSchedaAssistenza.Text) & " n° " & Val(NumeroSchedaAssistenza.Text) & " del " & DateValue(DataSchedaAssistenza.Text) & "' "
                        g_Comando = g_Comando & ")"

                        ' Each statement gets its ";" only when it is appended, so ComandoAppoggio
                        ' becomes one batch sent after the loop.
                        ComandoAppoggio = ComandoAppoggio & g_Comando & ";"

                    End If

                End If

            Next
        End If

        '------------------------------------
        ' scrive sul database
        '------------------------------------

        If ComandoAppoggio <> "" Then

            Comando.CommandText = ComandoAppoggio
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        ' The order matters: articles are marked first, then RiallineaGiacenzeGruppoArticoli runs
        ' for each warehouse code, and only then are the marks cleared. The queue table itself is
        ' not emptied here.
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then

            'Verificare se l'articolo sia da riallineare
            ImpostaArticoliDaRiallineare("")

            For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows.Count - 1
                'Riallinealo
                Call RiallineaGiacenzeGruppoArticoli(DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows(i).Item("Codice").ToString)
            Next

            'Togliere da riallineare tutti gli articoli già riallineati
            ImpostaArticoliDaRiallineareComeNonDaRiallineare()

        End If

    End Sub


#End Region

End Class
