' Saves the rows of a stock transfer together with their warehouse movements, and totals the
' transferred quantities per unit of measure. SalvaRigheSpostamenti deletes the record's earlier
' rows and movements. For each valid grid row it then builds one row insert plus an unload and a
' load movement, and sends them in batches on one reused command with per-row parameters. The
' articles collected in DataTableArticoliDaImpostareComeDaRiallinare then have their stock
' realigned in every warehouse of the cached TabellaMagazzini. CalcolaTotali reads only the grids
' and can run at any time. Rows that cannot be saved add to NumeroRigheNonInseribili, which this
' code only increments.
Imports MySql.Data.MySqlClient

Partial Public Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    '####################################################################
    ' Salva le righe della scheda e i movimenti di magazzino che generano:
    ' per ogni riga uno scarico dal magazzino di partenza e un carico in
    ' quello di arrivo alla data di riferimento
    '####################################################################
    Sub SalvaRigheSpostamenti()
        ' One command serves the delete and every batch. Its parameters are cleared after each
        ' execution, so no parameter from an earlier batch is still attached.
        Dim Rs As New MySqlCommand
        Dim Comandi As String
        Dim Codice As String
        Dim Qta As Double
        Dim MagazzinoPartenza As String
        Dim MagazzinoArrivo As String
        Dim NumeroComandi As Integer = 0
        ' Built once for all rows from the transfer's code, type, number and date, e.g. "<code> -
        ' <type> n° 12 del <date>". Val turns a number text "012" into 12.
        Dim DescrizioneDocumento As String = CodiceSpostamentoArticoli.Text & " - " & TipoSpostamentoArticoli.Text & " n° " & Val(NumeroSpostamentoArticoli.Text) & " del " & DateValue(DataSpostamentoArticoli.Text)

        ' Le righe e i movimenti salvati in precedenza vengono sostituiti
        g_Comando = "DELETE from TabellaRigheSpostamentoArticoli where IndiceSpostamentoArticoli = " & Val(Indice.Text) & "; "
        ' Movements are matched on both the transfer's index and its document code, so movements
        ' of other documents that share the same index are not deleted.
        g_Comando = g_Comando & "DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & Val(Indice.Text) & " and CodiceDocumento = @CodiceSpostamentoArticoli; "
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDB
        Rs.Parameters.AddWithValue("@CodiceSpostamentoArticoli", CodiceSpostamentoArticoli.Text)
        Rs.ExecuteNonQuery()
        Rs.Parameters.Clear()

        Comandi = ""

        ' The last grid row is the empty one for new input.
        For i As Integer = 0 To GrigliaSpostamento.RowCount - 1

            ' Rows are read through FormattedValue, the text the grid shows. A row with an empty
            ' code is skipped without counting as an incongruence.
            Codice = CStr(GrigliaSpostamento.Rows(i).Cells(NumColCodice).FormattedValue)
            If Trim(Codice) = "" Then Continue For

            Qta = ConvertiInNumero(GrigliaSpostamento.Rows(i).Cells(NumColQta).FormattedValue)
            ' The warehouse cells read "code - description".
            MagazzinoPartenza = Trim(Split(GrigliaSpostamento.Rows(i).Cells(NumColMagazzinoPartenza).FormattedValue & "", " - ")(0))
            ' Only the text before the first " - " is kept, so "MAG1 - Centrale" gives "MAG1".
            ' Appending "" turns an empty cell into an empty string, and text without the
            ' separator is kept whole.
            MagazzinoArrivo = Trim(Split(GrigliaSpostamento.Rows(i).Cells(NumColMagazzinoArrivo).FormattedValue & "", " - ")(0))

            ' A row that cannot move anything (unknown article, no quantity, missing or equal
            ' warehouses) is not saved and is counted among the incongruences.
            Dim Articoli() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Codice = '" & ConvertiInStringa(Codice) & "'")
            ' Articles are looked up in the cached TabellaArticoli DataTable, not with a database
            ' query.
            If Articoli.Count = 0 Or Qta <= 0 Or MagazzinoPartenza = "" Or MagazzinoArrivo = "" Or MagazzinoPartenza = MagazzinoArrivo Then
                NumeroRigheNonInseribili = NumeroRigheNonInseribili + 1
                Continue For
            End If

            ' The grid row index makes parameter names unique within a batch: row 7 uses
            ' @Codice_7, @MagazzinoPartenza_7 and so on, shared by that row's three statements.
            Dim Suffisso As String = "_" & i

            ' Text values go through parameters, while numbers and dates are written into the SQL
            ' text. Str uses a dot as decimal separator whatever the regional settings, so 1,5
            ' becomes " 1.5".
            Comandi = Comandi & "INSERT INTO TabellaRigheSpostamentoArticoli (IndiceSpostamentoArticoli, CodiceSpostamentoArticoli, TipoSpostamentoArticoli, NumeroSpostamentoArticoli, DataSpostamentoArticoli, DataRiferimentoSpostamentoArticoli, Codice, Descrizione, UM, Qta, CodiceMagazzinoPartenza, CodiceMagazzinoArrivo) VALUES ("
            Comandi = Comandi & Val(Indice.Text) & ", "
            Comandi = Comandi & "@CodiceSpostamentoArticoli" & Suffisso & ", "
            Comandi = Comandi & "@TipoSpostamentoArticoli" & Suffisso & ", "
            Comandi = Comandi & Val(NumeroSpostamentoArticoli.Text) & ", "
            Comandi = Comandi & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSpostamentoArticoli.Text)) & "', "
            Comandi = Comandi & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoSpostamentoArticoli.Text)) & "', "
            Comandi = Comandi & "@Codice" & Suffisso & ", "
            Comandi = Comandi & "@Descrizione" & Suffisso & ", "
            Comandi = Comandi & "@UM" & Suffisso & ", "
            Comandi = Comandi & Str(Qta) & ", "
            Comandi = Comandi & "@MagazzinoPartenza" & Suffisso & ", "
            Comandi = Comandi & "@MagazzinoArrivo" & Suffisso & "); "

            ' Uno scarico dal magazzino di partenza e un carico in quello di arrivo
            For Each Movimento As String In New String() {"Scarica", "Carica"}
                ' Values follow the column list by position. The 0 and eight empty strings fill
                ' the customer/supplier columns. Prices, VAT, commitment and order columns get
                ' null, Evaso gets 0, lot columns stay empty or null, and TipoMovimento is
                ' 'Spostamento'.
                Comandi = Comandi & "INSERT INTO TabellaMovimentiArticoli (IndiceDocumento, DataCreazione, DataModifica, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Codice, Descrizione, UM, Qta, PrezzoUnitario, PrezzoTotale, CodiceIva, ValoreIva, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, Evaso, DataRiferimentoMovimentoArticoli, CodiceMagazzino, NumeroLotto, ScadenzaLotto, TipoMovimento, DescrizioneDocumento) VALUES ("
                Comandi = Comandi & Val(Indice.Text) & ", "
                ' Creation and modification dates are today's date. DataDocumento and the
                ' reference date come from the form.
                Comandi = Comandi & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                Comandi = Comandi & "'" & ConvertiInDataPerDBMySQL(DateValue(Now.Date)) & "', "
                Comandi = Comandi & "@CodiceSpostamentoArticoli" & Suffisso & ", "
                Comandi = Comandi & "@TipoSpostamentoArticoli" & Suffisso & ", "
                Comandi = Comandi & Val(NumeroSpostamentoArticoli.Text) & ", "
                Comandi = Comandi & "'', "
                Comandi = Comandi & "'" & ConvertiInDataPerDBMySQL(DateValue(DataSpostamentoArticoli.Text)) & "', "
                Comandi = Comandi & "0, '', '', '', '', '', '', '', '', "
                Comandi = Comandi & "@Codice" & Suffisso & ", "
                Comandi = Comandi & "@Descrizione" & Suffisso & ", "
                Comandi = Comandi & "@UM" & Suffisso & ", "
                Comandi = Comandi & Str(Qta) & ", "
                Comandi = Comandi & "null, null, '', null, "
                ' The two movements differ only here and in the warehouse. Moving 4 from A to B
                ' writes Scarica 4 with warehouse A, then Carica 4 with warehouse B, and Qta holds
                ' 4 in both.
                If Movimento = "Scarica" Then
                    Comandi = Comandi & Str(Qta) & ", null, "
                Else
                    Comandi = Comandi & "null, " & Str(Qta) & ", "
                End If
                Comandi = Comandi & "null, null, null, 0, "
                Comandi = Comandi & "'" & ConvertiInDataPerDBMySQL(DateValue(DataRiferimentoSpostamentoArticoli.Text)) & "', "
                If Movimento = "Scarica" Then
                    Comandi = Comandi & "@MagazzinoPartenza" & Suffisso & ", "
                Else
                    Comandi = Comandi & "@MagazzinoArrivo" & Suffisso & ", "
                End If
                Comandi = Comandi & "'', null, 'Spostamento', "
                Comandi = Comandi & "@DescrizioneDocumento" & Suffisso & "); "
            Next

            ' Each row adds eight parameters, which the command text uses in all three of that
            ' row's statements.
            Rs.Parameters.AddWithValue("@CodiceSpostamentoArticoli" & Suffisso, CodiceSpostamentoArticoli.Text)
            Rs.Parameters.AddWithValue("@TipoSpostamentoArticoli" & Suffisso, TipoSpostamentoArticoli.Text)
            Rs.Parameters.AddWithValue("@Codice" & Suffisso, Codice)
            Rs.Parameters.AddWithValue("@Descrizione" & Suffisso, CStr(GrigliaSpostamento.Rows(i).Cells(NumColDescrizione).FormattedValue))
            Rs.Parameters.AddWithValue("@UM" & Suffisso, CStr(GrigliaSpostamento.Rows(i).Cells(NumColUM).FormattedValue))
            Rs.Parameters.AddWithValue("@MagazzinoPartenza" & Suffisso, MagazzinoPartenza)
            Rs.Parameters.AddWithValue("@MagazzinoArrivo" & Suffisso, MagazzinoArrivo)
            Rs.Parameters.AddWithValue("@DescrizioneDocumento" & Suffisso, DescrizioneDocumento)

            ' Gli articoli movimentati vengono riallineati al termine
            If ArticoloCheNonMovimentaMagazzino(Codice) = False And ArticoloGiaInseritoInDataTableArticoliDaImpostareComeDaRiallinare(Codice) = False Then
                DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(Codice)
            End If

            ' The statements are sent 100 rows at a time.
            NumeroComandi = NumeroComandi + 1
            ' Only saved rows are counted. With 250 saved rows, batches go at the 100th and 200th
            ' row, each carrying 300 statements (one row insert and two movements per row), and
            ' the last 50 rows are sent after the loop.
            If NumeroComandi Mod 100 = 0 Then
                Rs.CommandText = Comandi
                Rs.Connection = ConnessioneDB
                Rs.ExecuteNonQuery()
                Rs.Parameters.Clear()
                Comandi = ""
            End If

            ' The bar advances once per saved row and stops at its Maximum. DoEvents keeps the
            ' window repainting during a long save.
            If ProgressBarMenu.Value < ProgressBarMenu.Maximum Then ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Application.DoEvents()
        Next

        ' Sends the rows left after the last full batch. When no row was saved nothing is sent,
        ' but the delete above has already removed the old rows.
        If Comandi <> "" Then
            Rs.CommandText = Comandi
            Rs.Connection = ConnessioneDB
            Rs.ExecuteNonQuery()
            Rs.Parameters.Clear()
        End If
        Rs.Dispose()

        ' Riallineamento delle giacenze degli articoli della scheda, vecchi e nuovi, in tutti i
        ' magazzini
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            ' ImpostaArticoliDaRiallineare runs before the per-warehouse realignment, and
            ' ImpostaArticoliDaRiallineareComeNonDaRiallineare runs after it. Each warehouse of
            ' the cached table is passed by its Codice.
            ImpostaArticoliDaRiallineare("")
            For m As Integer = 0 To DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows.Count - 1
                RiallineaGiacenzeGruppoArticoli(DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows(m).Item("Codice").ToString)
            Next
            ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If

        ' Both flags are set after every save, even when no row was written.
        g_AggiornaF_MagazzinoInActivated = True
        F_PrimoAvvio.AggiornaSituazioneSottoscortaInActivated = True
    End Sub

    ''' <summary>
    ''' Rebuilds GrigliaTotaleArticoli: one row per unit of measure with the sum of the quantities
    ''' of the transfer lines. For example, lines PZ 2, KG 1,5 and PZ 3 give PZ 5 and KG 1,5.
    ''' </summary>
    Public Sub CalcolaTotali()
        Dim UnitaDiMisura As String
        Dim Trovato As Boolean

        ' Columns are created only on the first call. Later calls just clear and refill the rows.
        If GrigliaTotaleArticoli.ColumnCount = 0 Then
            Dim ColonnaUM As New DataGridViewTextBoxColumn
            ColonnaUM.HeaderText = "UM"
            ColonnaUM.Width = 60
            Dim ColonnaQta As New DataGridViewTextBoxColumn
            ColonnaQta.HeaderText = "Q.tà"
            ColonnaQta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaQta.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            GrigliaTotaleArticoli.Columns.Add(ColonnaUM)
            GrigliaTotaleArticoli.Columns.Add(ColonnaQta)
        End If

        GrigliaTotaleArticoli.Rows.Clear()

        ' When the transfer grid has no quantity column yet, the totals grid stays empty.
        If GrigliaSpostamento.ColumnCount <= NumColQta Then Exit Sub

        For i As Integer = 0 To GrigliaSpostamento.RowCount - 1
            If Trim(GrigliaSpostamento.Rows(i).Cells(NumColCodice).FormattedValue) <> "" Then
                UnitaDiMisura = GrigliaSpostamento.Rows(i).Cells(NumColUM).FormattedValue
                Trovato = False
                For j As Integer = 0 To GrigliaTotaleArticoli.RowCount - 1
                    ' Units are matched on their cell text, so rows with an empty unit collect
                    ' into a total of their own.
                    If GrigliaTotaleArticoli.Rows(j).Cells(0).Value = UnitaDiMisura Then
                        ' The running total is stored as formatted text. It is converted back with
                        ' ConvertiInNumero before adding, then reformatted with g_DecimaliQta
                        ' decimals.
                        GrigliaTotaleArticoli.Rows(j).Cells(1).Value = FormatNumber(ConvertiInNumero(GrigliaTotaleArticoli.Rows(j).Cells(1).Value) + ConvertiInNumero(GrigliaSpostamento.Rows(i).Cells(NumColQta).FormattedValue), g_DecimaliQta)
                        Trovato = True
                        Exit For
                    End If
                Next
                If Trovato = False Then
                    GrigliaTotaleArticoli.Rows.Add(UnitaDiMisura, FormatNumber(ConvertiInNumero(GrigliaSpostamento.Rows(i).Cells(NumColQta).FormattedValue), g_DecimaliQta))
                End If
            End If
        Next

        ' Leaves no total row highlighted.
        GrigliaTotaleArticoli.ClearSelection()
    End Sub

End Class
