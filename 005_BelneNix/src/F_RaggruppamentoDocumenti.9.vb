' Groups the documents or intervention sheets listed in GrigliaDocumentiDaRaggruppare into one new
' document, from "Raggruppa" and the helper Numero. Each source is read in list order from MySQL
' through the shared ConnessioneDB and g_Comando. Its lines go through InserisciRigaDocumento into
' a temporary grid. F_Documenti is then reopened, its header is filled from this form's fields,
' and the collected lines, agent and reference rows are added before totals are computed. The
' global g_RaggruppamentoDocumentiInCorso stays True while F_Documenti is being filled. Afterwards
' the sources may be marked as invoiced, and the list and proposed number are refreshed.
Imports MySql.Data.MySqlClient

Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' "« Raggruppa in ...": builds in F_Documenti a new document of the target type (number,
    ''' series and date proposed here) with the lines of every listed document (TabellaRighe) or
    ''' intervention sheet (TabellaRigheSchedaAssistenza), in list order. Options: a "Rif." line
    ''' and a reference document for each source unless OmettiRiferimenti; only the totals per VAT
    ''' code (TabellaIvaDelDocumento) with SoloTotaleDocumento; only lines with a price with
    ''' SoloRigheConPrezzo; the work done of a sheet with RiportaDescrizioneIntervento; an empty
    ''' line between sources unless NonInserireRigaVuota; the first source's goods destination
    ''' with RiportaDestinazioneMerce. Party, payment, agent, causale and job order chosen here
    ''' go to the new document (the party of the first source when none is chosen). With
    ''' ImpostaFatturato the sources are marked as invoiced at once, as the conversion of a sheet
    ''' does. The new document is written with Crea in F_Documenti.
    ''' </summary>
    Private Sub Raggruppa_Click(sender As Object, e As EventArgs) Handles Raggruppa.Click
        ' One command object is reassigned for every query below, each built from g_Comando on the
        ' shared connection.
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim Documenti As Boolean = (Tipologia.Text = "Documenti")
        Dim IndiceSorgente As Long
        Dim Riferimento As String
        ' Val of an empty field gives 0, and 0 means no party was chosen, so the party is taken
        ' later from the sources.
        Dim IndiceAnagraficaDocumento As Long = Val(IndiceAnagrafica.Text)
        Dim IvaInclusaDocumento As Boolean = False
        ' Comma-separated indices of all sources, built in the loop and used in the IN clause at
        ' the end; for sources 12 and 15 it becomes "12, 15".
        Dim IndiciSorgenti As String = ""

        If GrigliaDocumentiDaRaggruppare.RowCount = 0 Then
            MsgBox("Attenzione, nessun documento da raggruppare inserito!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If CodiceDocumentoArrivo.Text = "" Then
            MsgBox("Attenzione selezionare il codice documento da creare!", MsgBoxStyle.Critical)
            CodiceDocumentoArrivo.Focus()
            Exit Sub
        End If

        ' Val of a blank or "0" number gives 0, so both are rejected together with an invalid
        ' date.
        If Not IsDateCris(DataDocumentoArrivo.Text) Or Val(NumeroDocumentoArrivo.Text) = 0 Then
            MsgBox("Attenzione inserire correttamente numero e data del documento da creare!", MsgBoxStyle.Critical)
            DataDocumentoArrivo.Focus()
            Exit Sub
        End If

        ' A licence of this type cannot create documents, so the function stops before any query.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Each check returns True when the grouping must stop.
        If EsistenzaDocumentoDaCreareInTrasformazione() = True Then Exit Sub
        If EsistenzaDataDocumentoAntecedente() = True Then Exit Sub

        ' The count shown is the number of list rows, and Tipologia is lowered, e.g. "Raggruppare
        ' 3 documenti nel documento ...".
        If MsgBox("Raggruppare " & GrigliaDocumentiDaRaggruppare.RowCount & " " & LCase(Tipologia.Text) & " nel documento " & Chr(34) & TipoDocumentoArrivo.Text & Chr(34) & " N° " & NumeroDocumentoArrivo.Text & SerieDocumentoArrivo.Text & " del " & DataDocumentoArrivo.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        ' The wait cursor is set back to the default only at the end of the method.
        Me.Cursor = Cursors.WaitCursor

        ' ================================================================
        ' Lines of the new document, collected in GrigliaTEMP
        ' ================================================================
        DimensionaGrigliaTEMP()

        ' Rows are walked in list order, so references and lines appear in the new document in
        ' that same order.
        For Riga As Integer = 0 To GrigliaDocumentiDaRaggruppare.RowCount - 1
            With GrigliaDocumentiDaRaggruppare.Rows(Riga)
                ' Column 0 holds the Indice of the source record, read back from its displayed
                ' text.
                IndiceSorgente = Val(.Cells(0).FormattedValue)
                ' The separator is added only when the list already holds an index, so no comma
                ' leads the list.
                IndiciSorgenti &= If(IndiciSorgenti = "", "", ", ") & IndiceSorgente
                ' Only the first source decides whether prices include VAT. The cell may show a
                ' number or "True", so "1" and "True" give True, while "0" and "False" give False
                ' because Val("False") is 0.
                If Riga = 0 Then IvaInclusaDocumento = (Val(.Cells(8).FormattedValue) <> 0 Or .Cells(8).FormattedValue = "True")
                If Documenti Then
                    ' Columns 2 to 5 give type, number, series and date; number and series are
                    ' joined with no space, as in "N° 10A".
                    Riferimento = "Rif. " & .Cells(2).FormattedValue & " N° " & .Cells(3).FormattedValue & .Cells(4).FormattedValue & " del " & .Cells(5).FormattedValue
                Else
                    ' Column 1 equal to "RIP" makes a repair reference and any other value an
                    ' intervention reference.
                    Riferimento = "- Rif. " & If(.Cells(1).FormattedValue = "RIP", "Riparazione", "Intervento") & " N° " & .Cells(3).FormattedValue & " del " & .Cells(5).FormattedValue
                End If
            End With

            If OmettiRiferimenti.Checked = False Then
                ' A description-only line with zero quantity and price, tied to its source through
                ' the first argument.
                InserisciRigaDocumento(IndiceSorgente, "", Riferimento, "", 0, 0, "", 0, 0, "", 0, 0, 0, "", "", "")
            End If

            If Documenti Then
                ' The party of the new document is the one of the first source, unless one is chosen.
                If IndiceAnagraficaDocumento = 0 Then
                    ' Queried only while no party is known, so the first source with a party
                    ' decides it and later sources do not override it.
                    g_Comando = "Select IndiceAnagrafica FROM TabellaDocumenti WHERE Indice = " & IndiceSorgente
                    Comando = New MySqlCommand(g_Comando, ConnessioneDB)
                    Lettore = Comando.ExecuteReader()
                    ' Numero turns a NULL party into 0, which leaves the lookup open for the next
                    ' source.
                    If Lettore.Read() Then IndiceAnagraficaDocumento = CLng(Numero(Lettore("IndiceAnagrafica")))
                    Lettore.Close()
                End If

                If SoloTotaleDocumento.Checked = True Then
                    ' One line per VAT code with the taxable amount of the source.
                    g_Comando = "Select Codice, Imponibile FROM TabellaIvaDelDocumento WHERE IndiceDocumento = " & IndiceSorgente & " ORDER BY Indice"
                    Comando = New MySqlCommand(g_Comando, ConnessioneDB)
                    Lettore = Comando.ExecuteReader()
                    Do While Lettore.Read()
                        ' Each VAT row becomes one line with quantity 1, whose price and total
                        ' both equal the taxable amount, under that VAT code.
                        InserisciRigaDocumento(IndiceSorgente, "", "Totale " & Riferimento, "", 1, CDbl(Lettore("Imponibile")), "", 0, 0, Lettore("Codice").ToString, CDbl(Lettore("Imponibile")), 0, 0, "", "", "")
                    Loop
                    Lettore.Close()
                Else
                    ' Lines are read in Indice order, so they keep the order they had in the
                    ' source.
                    g_Comando = "Select * FROM TabellaRighe WHERE IndiceDocumento = " & IndiceSorgente & " ORDER BY Indice"
                    Comando = New MySqlCommand(g_Comando, ConnessioneDB)
                    Lettore = Comando.ExecuteReader()
                    Do While Lettore.Read()
                        ' With the option off every line passes. With it on, lines whose price is
                        ' zero or NULL are dropped, including pure description lines.
                        If SoloRigheConPrezzo.Checked = False Or Numero(Lettore("PrezzoUnitario")) <> 0 Then
                            ' Nullable numbers pass through Numero, and a NULL lot expiry becomes
                            ' an empty string; otherwise it is formatted as dd/MM/yyyy.
                            InserisciRigaDocumento(IndiceSorgente, Lettore("Codice").ToString, Lettore("Descrizione").ToString, Lettore("UM").ToString,
                                                   Numero(Lettore("Qta")), Numero(Lettore("PrezzoUnitario")), Lettore("ScontoTEXT").ToString,
                                                   Numero(Lettore("Sconto1")), Numero(Lettore("Sconto2")), Lettore("CodiceIva").ToString,
                                                   Numero(Lettore("Totale")), CInt(Numero(Lettore("Ritenuta"))), CInt(Numero(Lettore("Articolo"))),
                                                   Lettore("Seriale").ToString, Lettore("NumeroLotto").ToString,
                                                   If(IsDBNull(Lettore("ScadenzaLotto")), "", Format(Lettore("ScadenzaLotto"), "dd/MM/yyyy")))
                        End If
                    Loop
                    Lettore.Close()
                End If
            Else
                ' For a sheet, the header gives both the fallback party and the text of the work
                ' done.
                g_Comando = "Select IndiceAnagrafica, InterventoRiparazioneEffettuata FROM TabellaSchedaAssistenza WHERE Indice = " & IndiceSorgente
                Comando = New MySqlCommand(g_Comando, ConnessioneDB)
                Lettore = Comando.ExecuteReader()
                If Lettore.Read() Then
                    If IndiceAnagraficaDocumento = 0 Then IndiceAnagraficaDocumento = CLng(Numero(Lettore("IndiceAnagrafica")))
                    ' ToString of a NULL gives "", so a missing description counts as empty and
                    ' adds no line.
                    If RiportaDescrizioneIntervento.Checked = True And Trim(Lettore("InterventoRiparazioneEffettuata").ToString) <> "" Then
                        InserisciRigaDocumento(IndiceSorgente, "", Trim(Lettore("InterventoRiparazioneEffettuata").ToString), "", 0, 0, "", 0, 0, "", 0, 0, 0, "", "", "")
                    End If
                End If
                Lettore.Close()

                g_Comando = "Select * FROM TabellaRigheSchedaAssistenza WHERE IndiceSchedaAssistenza = " & IndiceSorgente & " ORDER BY Indice"
                Comando = New MySqlCommand(g_Comando, ConnessioneDB)
                Lettore = Comando.ExecuteReader()
                Do While Lettore.Read()
                    If SoloRigheConPrezzo.Checked = False Or Numero(Lettore("PrezzoUnitario")) <> 0 Then
                        ' Sheet lines have no withholding or lot data, so those arguments are 0
                        ' and empty.
                        InserisciRigaDocumento(IndiceSorgente, Lettore("Codice").ToString, Lettore("Descrizione").ToString, Lettore("UM").ToString,
                                               Numero(Lettore("Qta")), Numero(Lettore("PrezzoUnitario")), Lettore("ScontoTEXT").ToString,
                                               Numero(Lettore("Sconto1")), Numero(Lettore("Sconto2")), Lettore("CodiceIva").ToString,
                                               Numero(Lettore("Totale")), 0, CInt(Numero(Lettore("Articolo"))), Lettore("Seriale").ToString, "", "")
                    End If
                Loop
                Lettore.Close()
            End If

            ' The blank separator goes only between sources, never after the last one; three
            ' sources get two blank lines.
            If NonInserireRigaVuota.Checked = False And Riga < GrigliaDocumentiDaRaggruppare.RowCount - 1 Then
                InserisciRigaDocumento(IndiceSorgente, "", "", "", 0, 0, "", 0, 0, "", 0, 0, 0, "", "", "")
            End If
        Next

        ' ================================================================
        ' New document in F_Documenti
        ' ================================================================
        g_RaggruppamentoDocumentiInCorso = True

        ' Closing before showing discards the document the form held, so the new one starts from
        ' an empty form while the flag set above is on.
        F_Documenti.Close()
        F_Documenti.Show()
        F_Documenti.CodiceDocumento.Text = CodiceDocumentoArrivo.Text
        ' Setting CodiceDocumento's text selects its item, and Doc is aligned to the same index.
        F_Documenti.Doc.SelectedIndex = F_Documenti.CodiceDocumento.SelectedIndex
        F_Documenti.DataDocumento.Text = DataDocumentoArrivo.Text
        F_Documenti.NumeroDocumento.Text = NumeroDocumentoArrivo.Text
        F_Documenti.SerieDocumento.Text = SerieDocumentoArrivo.Text
        F_Documenti.IvaInclusa.Checked = IvaInclusaDocumento

        ' When no party was found, the party fields of the new document stay empty.
        If IndiceAnagraficaDocumento > 0 Then
            F_Documenti.IndiceAnagrafica.Text = IndiceAnagraficaDocumento
            F_Documenti.CaricaDatiAnagrafica("Indice")
        End If

        ' The test is on CodicePagamento, but the visible Pagamento text is copied and its change
        ' handler is called directly to apply the payment.
        If CodicePagamento.Text <> "" Then
            F_Documenti.Pagamento.Text = Pagamento.Text
            F_Documenti.Pagamento_SelectedIndexChanged("", AcceptButton)
        End If

        If Causale.Text <> "" Then F_Documenti.Causale.Text = Causale.Text

        ' The job order is loaded only for a positive index; a blank field gives 0 and is skipped.
        If Val(IndiceCommessa.Text) > 0 Then
            F_Documenti.IndiceCommessa.Text = IndiceCommessa.Text
            F_Documenti.CaricaDatiCommessa("Indice")
        End If

        ' The destination is copied only for documents, and only from the source in the first list
        ' row.
        If RiportaDestinazioneMerce.Checked = True And Documenti Then
            g_Comando = "Select * FROM TabellaDocumenti WHERE Indice = " & Val(GrigliaDocumentiDaRaggruppare.Rows(0).Cells(0).FormattedValue)
            Comando = New MySqlCommand(g_Comando, ConnessioneDB)
            Lettore = Comando.ExecuteReader()
            If Lettore.Read() Then
                F_Documenti.RagioneSocialeDestinazione.Text = Lettore("RagioneSocialeDestinazione").ToString
                F_Documenti.IndirizzoDestinazione.Text = Lettore("IndirizzoDestinazione").ToString
                F_Documenti.CapDestinazione.Text = Lettore("CapDestinazione").ToString
                F_Documenti.ComuneDestinazione.Text = Lettore("ComuneDestinazione").ToString
                F_Documenti.ProvinciaDestinazione.Text = Lettore("ProvinciaDestinazione").ToString
                F_Documenti.StatoDestinazione.Text = Lettore("StatoDestinazione").ToString
                F_Documenti.TelefonoDestinazione.Text = Lettore("TelefonoDestinazione").ToString
                F_Documenti.NoteDestinazione.Text = Lettore("NoteDestinazione").ToString
            End If
            Lettore.Close()
        End If

        ' Runs after the header fields above, so the lines enter a document whose party, VAT
        ' inclusion and payment are already set.
        InserisciRigheInDocumento()

        ' The agent comes after the lines: its commissions are written on them.
        If CodiceAgente.Text <> "" Then
            F_Documenti.Agente.Text = Agente.Text
        End If

        If OmettiRiferimenti.Checked = False And Documenti Then
            For Riga As Integer = 0 To GrigliaDocumentiDaRaggruppare.RowCount - 1
                With GrigliaDocumentiDaRaggruppare.Rows(Riga)
                    ' One reference row per source: two zeros, the source index, its type, number
                    ' with series, and date.
                    F_Documenti.GrigliaRiferimenti.Rows.Add(0, 0, Val(.Cells(0).FormattedValue), .Cells(2).FormattedValue, .Cells(3).FormattedValue & .Cells(4).FormattedValue, .Cells(5).FormattedValue)
                End With
            Next
            F_Documenti.GrigliaRiferimenti.ClearSelection()
        End If

        ' Totals are recomputed once lines, agent and references are all in place.
        F_Documenti.CalcolaTotali()
        F_Documenti.Righe.ClearSelection()

        ' The flag is cleared before the invoiced update and the list refresh.
        g_RaggruppamentoDocumentiInCorso = False

        ' ================================================================
        ' Sources marked as invoiced
        ' ================================================================
        If ImpostaFatturato.Checked = True Then
            If Documenti Then
                ' Uses the index list gathered in the loop, so every grouped source is updated in
                ' one statement.
                g_Comando = "UPDATE TabellaDocumenti SET Fatturato = 1 WHERE Indice IN (" & IndiciSorgenti & ")"
                Comando = New MySqlCommand(g_Comando, ConnessioneDB)
            Else
                ' Sheets also receive a text naming the new document, passed as a parameter, e.g.
                ' "<type> n° 10A del <date>".
                g_Comando = "UPDATE TabellaSchedaAssistenza SET Fatturato = 1, DocumentoDiRiferimento = @DocumentoDiRiferimento WHERE Indice IN (" & IndiciSorgenti & ")"
                Comando = New MySqlCommand(g_Comando, ConnessioneDB)
                Comando.Parameters.AddWithValue("@DocumentoDiRiferimento", TipoDocumentoArrivo.Text & " n° " & NumeroDocumentoArrivo.Text & SerieDocumentoArrivo.Text & " del " & DataDocumentoArrivo.Text)
                g_AggiornaF_ElencoAssistenzeInActivated = True
            End If
            ' Runs whichever of the two update commands was built.
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        ' The grouped sources leave the list, so they cannot be grouped twice.
        AggiornaGrigliaDocumentiDaRaggruppare()
        AggiornaGriglia()
        ' The number just used is now taken, so the next free one is proposed.
        ProponiNumeroDocumentoArrivo()

        Me.Cursor = Cursors.Default

        F_Documenti.BringToFront()
    End Sub

    ''' <summary>
    ''' Turns a database NULL into 0 and anything else into Double, so nullable numeric columns can
    ''' be read without a separate null check.
    ''' </summary>
    Private Function Numero(ByVal Valore As Object) As Double
        If IsDBNull(Valore) Then Return 0
        Return CDbl(Valore)
    End Function

End Class
