' Recomputes the stored stock and order quantities of every article for one chosen warehouse,
' working from the sums of the article movement rows. On load the code and description combo boxes
' are filled in parallel from VMagazzini, or with the single global warehouse, and the grid is
' reset to a one-column progress log. Riallinea_Click asks for confirmation, locks the controls
' and calls RiallineaGiacenzeArticoli. That method first deletes movements with no article code,
' then handles the articles in 30 slices chosen by Indice MOD 30. For each slice it fills
' DataTableArticoliDaRiallineare, writes batched UPDATEs through ConnessioneDB, and checks the
' cancel checkbox before moving to the next slice.
Imports MySql.Data.MySqlClient
Public Class F_RiallineamentoGiacenze
    Private Sub F_RiallineamentoGiacenze_Load(sender As Object, e As EventArgs) Handles Me.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then Me.Icon = g_IconaForm

        Me.Text = "BelneNix    -    Riallineamento giacenze articoli"

        'Griglia avanzamento riallineamento STEP
        Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Courier New", 9, FontStyle.Bold)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        ' The combos are filled before the enable state and selected code are set, so the text
        ' assignments below find their items already present.
        Call CaricaMagazzini()

        ' The description combo can only be changed when more than one warehouse exists; otherwise
        ' it stays fixed on the global warehouse.
        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If

        CodiceMagazzino.Text = g_CodiceMagazzino
        Call DimensionaGriglia()

    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Public Sub CaricaMagazzini()
        ' Any error while filling the lists is skipped and the fill carries on, so the combos can
        ' end up partly filled; On Error GoTo 0 below restores normal error handling.
        On Error Resume Next

        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()

        Magazzino.Text = ""
        Magazzino.Items.Clear()

        ' VMagazzini is read from row 1, with column 1 as the code and column 2 as the
        ' description. Reading stops at the first empty code or after row 20. Both lists are added
        ' to together, so the same index points to the same warehouse in each combo, and the two
        ' SelectedIndexChanged handlers depend on this.
        If g_EsistenzaPiuMagazzini Then
            Dim i As Integer = 1
            Do
                If VMagazzini(i, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                    Magazzino.Items.Add(VMagazzini(i, 2))
                Else
                    Exit Do
                End If
                i = i + 1
            Loop While (i <= 20)
        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If

        CodiceMagazzino.Text = g_CodiceMagazzino
        Magazzino.Text = g_DescrizioneMagazzino

        On Error GoTo 0


    End Sub

    Public Sub DimensionaGriglia()

        ' Removing every column clears the old step rows as well. Afterwards the grid has a single
        ' Fill column that holds one text message per step, and this runs at load and before each
        ' run so every log starts empty.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()


        Dim Column As New DataGridViewTextBoxColumn
        Column.HeaderText = "Descrizione"
        Column.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Griglia.Columns.Insert(0, Column)


    End Sub


    Private Sub Magazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Magazzino.SelectedIndexChanged
        ' Because both lists are filled in step, selecting a description selects the code at the
        ' same index, and the handler below does the same the other way round.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
    End Sub

    Private Sub CodiceMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        Magazzino.Text = Magazzino.Items(CodiceMagazzino.SelectedIndex)
    End Sub

    Private Sub Riallinea_Click(sender As Object, e As EventArgs) Handles Riallinea.Click
        ' With this licence type the procedure is refused before anything is changed.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' DefaultButton2 makes No the default answer, so pressing Enter does not start the
        ' procedure.
        If MsgBox("Attenzione, avviare la procedura di riallineamento delle giacenze di tutti gli articoli per il magazzino: " & vbCrLf & Magazzino.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub

        Call DimensionaGriglia()

        ' The menu and the warehouse choice stay disabled for the whole run. The run calls
        ' DoEvents, so the form keeps handling input meanwhile, and these disabled controls
        ' prevent the warehouse from being switched or the run restarted while it is in progress.
        MenuStrip2.Enabled = False
        GroupBoxMagazzino.Enabled = False

        GroupBoxGrigliaSTEP.Enabled = False
        GroupBoxGrigliaSTEP.Cursor = Cursors.WaitCursor

        ' The warehouse code is passed, not the description; it is used in the HAVING filter and
        ' in the name of the per-warehouse quantity column.
        Call RiallineaGiacenzeArticoli(CodiceMagazzino.Text)

        ' This runs after the procedure returns, whether it finished, was cancelled between
        ' slices, or exited at once because the cancel box was already ticked.
        Call StringaScriviValoreAggiornamentoDB("Articoli", True)

        MenuStrip2.Enabled = True
        GroupBoxMagazzino.Enabled = True

        GroupBoxGrigliaSTEP.Enabled = True
        GroupBoxGrigliaSTEP.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Cleans the movement table, then recalculates Qta, QtaMagazzino&lt;code&gt;,
    ''' OrdinatiPerCliente and OrdinatiAFornitore in TabellaArticoli, one slice of articles at a
    ''' time. Each step is shown as a grid row, and the row turns green with its elapsed time when
    ''' the step ends.
    ''' </summary>
    Public Sub RiallineaGiacenzeArticoli(ByVal CodiceMagazzinoTMP As String)
        Dim cmd As New MySqlCommand

        ' The log shows TotaleSTEP + 2 = 32 steps: step 1 is the cleanup, steps 2 to 31 are the 30
        ' slices, and step 32 is the final row.
        Dim TotaleSTEP As Integer = 30
        Dim Cronometro As New Stopwatch

        ' If the cancel box is already ticked on entry, nothing is done and the box is not
        ' cleared.
        If AnnullaRiallineamento.Checked = True Then
            Exit Sub
        Else
            If g_DisabilitaLogOperazioni = False Then Call ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Avvio procedura di riallineamento giacenze articoli per magazzino: " & Magazzino.Text, False)
        End If

        'Step_0
        Cronometro.Start()

        Griglia.Rows.Add()
        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = "STEP 1 di " & TotaleSTEP + 2 & "  --> Pulizia record disallineati"
        Griglia.Refresh()

        ' Movement rows with an empty or null Codice are deleted before any totals are computed.
        Dim StrSQL As String = "DELETE from TabellaMovimentiArticoli where Codice = '' or isnull(Codice); "
        cmd.CommandText = StrSQL
        cmd.Connection = ConnessioneDB
        cmd.ExecuteNonQuery()
        cmd.Dispose()

        Cronometro.Stop()
        Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        ' The elapsed time is appended to the label text, for example "... Eseguita in 0,42
        ' secondi", using the current culture's number format.
        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Griglia.Rows(Griglia.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita in " & FormatNumber(Cronometro.Elapsed.TotalSeconds, 2) & " secondi"
        Cronometro.Reset()

        'STEP_1....Step_N
        Dim i As Integer
        ' Slice i covers the articles whose Indice MOD 30 = i. For example, slice 7 covers Indice
        ' 7, 37, 67 and so on. Working in slices keeps each query and UPDATE batch small and gives
        ' points where the run can be cancelled.
        For i = 0 To TotaleSTEP - 1
            Cronometro.Start()
            Griglia.Rows.Add()
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = "STEP " & i + 2 & " di " & TotaleSTEP + 2 & "  --> Riallineamento"
            Griglia.Refresh()
            ' The shared DataTable is rebuilt for each slice: its columns are redefined and its
            ' rows cleared, so no rows from the previous slice remain. Every column is a string,
            ' and the values are converted to Double when they are read below.
            DataTableArticoliDaRiallineare.Columns.Clear()
            DataTableArticoliDaRiallineare.TableName = "ArticoliDaRiallineare"

            DataTableArticoliDaRiallineare.Columns.Add("Codice", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("CodiceMagazzino", Type.GetType("System.String"))

            DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoCarico", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoScarico", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoImpegnati", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoOrdinatiPerCliente", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleMagazzinoOrdinatiAFornitore", Type.GetType("System.String"))

            DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleCarico", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleScarico", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleImpegnati", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleOrdinatiPerCliente", Type.GetType("System.String"))
            DataTableArticoliDaRiallineare.Columns.Add("TotaleGeneraleOrdinatiAFornitore", Type.GetType("System.String"))

            DataTableArticoliDaRiallineare.Rows.Clear()

            ' The outer query sums movements per article and warehouse, and HAVING keeps only the
            ' selected warehouse. The derived table TotaleGenerale sums the same article across
            ' all warehouses. Open orders are ordered quantity minus TotaleEvasi, counting only
            ' rows where an order exists. For example, ordered 10 with 4 fulfilled, plus ordered 5
            ' with null fulfilled, gives 15 - 4 = 11. Articles with no movement in this warehouse
            ' return no row.
            StrSQL = "Select MIN(TabellaMovimentiArticoli.Codice) as Codice, MIN(CodiceMagazzino) as CodiceMagazzino, SUM(Carica) as TotaleMagazzinoCarico, SUM(Scarica) as TotaleMagazzinoScarico, " _
                & "SUM(Impegna) as TotaleMagazzinoImpegnati," _
                & "SUM(CASE WHEN OrdinaPerCliente IS NULL THEN 0 ELSE OrdinaPerCliente END) - SUM(CASE WHEN OrdinaPerCliente > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleMagazzinoOrdinatiPerCliente, " _
                & "SUM(CASE WHEN OrdinaAFornitore IS NULL THEN 0 ELSE OrdinaAFornitore END) - SUM(CASE WHEN OrdinaAFornitore > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleMagazzinoOrdinatiAFornitore, " _
                & "TotaleGenerale.TotaleCarico as TotaleGeneraleCarico, TotaleGenerale.TotaleScarico as TotaleGeneraleScarico, " _
                & "TotaleGenerale.TotaleImpegnati as TotaleGeneraleImpegnati, " _
                & "TotaleGenerale.TotaleOrdinatiPerCliente as TotaleGeneraleOrdinatiPerCliente, " _
                & "TotaleGenerale.TotaleOrdinatiAFornitore as TotaleGeneraleOrdinatiAFornitore " _
                & "From TabellaMovimentiArticoli INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaMovimentiArticoli.Codice, (Select MIN(TabellaMovimentiArticoli.Codice) as Codice, " _
                & "SUM(Carica) as TotaleCarico, SUM(Scarica) as TotaleScarico, SUM(Impegna) as TotaleImpegnati," _
                & "SUM(CASE WHEN OrdinaPerCliente IS NULL THEN 0 ELSE OrdinaPerCliente END) - SUM(CASE WHEN OrdinaPerCliente > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleOrdinatiPerCliente, " _
                & "SUM(CASE WHEN OrdinaAFornitore IS NULL THEN 0 ELSE OrdinaAFornitore END) - SUM(CASE WHEN OrdinaAFornitore > 0 THEN (CASE WHEN TotaleEvasi IS NULL THEN 0 ELSE TotaleEvasi END) ELSE 0 END) as TotaleOrdinatiAFornitore " _
                & "From TabellaMovimentiArticoli INNER JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaMovimentiArticoli.Codice where TabellaArticoli.Indice MOD " & TotaleSTEP & " = " & i & " " _
                & "GROUP BY TabellaMovimentiArticoli.Codice) as TotaleGenerale " _
                & "where TabellaArticoli.Indice MOD " & TotaleSTEP & " = " & i & " and TotaleGenerale.Codice = TabellaArticoli.Codice " _
                & "GROUP BY TabellaMovimentiArticoli.Codice, TabellaMovimentiArticoli.CodiceMagazzino HAVING CodiceMagazzino = '" & ConvertiInStringa(CodiceMagazzinoTMP) & "'"
            'punti 1 e 2
            cmd.CommandText = StrSQL
            cmd.Connection = ConnessioneDB

            ' The reader is closed before the connection is used for the UPDATE commands.
            Dim RDR As MySqlDataReader = cmd.ExecuteReader
            If RDR.HasRows Then
                Do While RDR.Read()
                    With DataTableArticoliDaRiallineare.Rows
                        .Add(RDR("Codice"),
                                               RDR("CodiceMagazzino"),
                                               RDR("TotaleMagazzinoCarico"),
                                               RDR("TotaleMagazzinoScarico"),
                                               RDR("TotaleMagazzinoImpegnati"),
                                               RDR("TotaleMagazzinoOrdinatiPerCliente"),
                                               RDR("TotaleMagazzinoOrdinatiAFornitore"),
                                               RDR("TotaleGeneraleCarico"),
                                               RDR("TotaleGeneraleScarico"),
                                               RDR("TotaleGeneraleImpegnati"),
                                               RDR("TotaleGeneraleOrdinatiPerCliente"),
                                               RDR("TotaleGeneraleOrdinatiAFornitore"))

                    End With
                Loop
            End If
            RDR.Close()

            ' These totals are declared inside the slice loop, so they start from zero in every
            ' slice.
            Dim TotaleCariche As Double = 0
            Dim TotaleScariche As Double = 0
            Dim TotaleCaricheMagazzino As Double = 0
            Dim TotaleScaricheMagazzino As Double = 0
            Dim TotaleImpegnateMagazzino As Double = 0

            Dim TotaleImpegnate As Double = 0
            Dim TotaleOrdinateCliente As Double = 0
            Dim TotaleOrdinateFornitore As Double = 0

            Dim TotaleQta As Double = 0
            Dim TotaleQtaMagazzino As Double = 0

            Dim Codice As String = ""
            Dim ContaRecordRiallineati As Integer = 0
            Dim ContaRecordInsert As Integer = 0
            Dim StrSQLUpdateInMassa As String = ""

            For Riga = 0 To DataTableArticoliDaRiallineare.Rows.Count - 1
                Codice = DataTableArticoliDaRiallineare.Rows(Riga)("Codice")
                'magazzino...NON PIU' NECESSARIO
                'quantita generale carichi 
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleCarico")) Then TotaleCariche = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleCarico") Else TotaleCariche = 0
                'quantita generale scarichi 
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleScarico")) Then TotaleScariche = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleScarico") Else TotaleScariche = 0
                'impegnate in ordini clienti generale
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleImpegnati")) Then TotaleImpegnate = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleImpegnati") Else TotaleImpegnate = 0
                'ordinate clienti generale
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleOrdinatiPerCliente")) Then TotaleOrdinateCliente = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleOrdinatiPerCliente") Else TotaleOrdinateCliente = 0
                'ordinate fornitori generale
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleOrdinatiAFornitore")) Then TotaleOrdinateFornitore = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleGeneraleOrdinatiAFornitore") Else TotaleOrdinateFornitore = 0
                'quantita generale carichi magazzino
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleMagazzinoCarico")) Then TotaleCaricheMagazzino = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleMagazzinoCarico") Else TotaleCaricheMagazzino = 0
                'quantita generale scarichi magazzino
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleMagazzinoScarico")) Then TotaleScaricheMagazzino = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleMagazzinoScarico") Else TotaleScaricheMagazzino = 0
                'impegnate in ordini clienti generale magazzino
                If Not IsDBNull(DataTableArticoliDaRiallineare.Rows(Riga)("TotaleMagazzinoImpegnati")) Then TotaleImpegnateMagazzino = DataTableArticoliDaRiallineare.Rows(Riga)("TotaleMagazzinoImpegnati") Else TotaleImpegnateMagazzino = 0

                'punto 3
                If g_GestioneImpegnato = True Then
                    ' With commitment tracking on, committed quantity is subtracted as well. For
                    ' example, loads 100, unloads 30 and committed 20 give 50 instead of 70.
                    ' FormatNumber rounds to g_DecimaliQta and returns a string, which is assigned
                    ' back to a Double.
                    TotaleQta = FormatNumber(TotaleCariche - TotaleScariche - TotaleImpegnate, g_DecimaliQta)
                    TotaleQtaMagazzino = FormatNumber(TotaleCaricheMagazzino - TotaleScaricheMagazzino - TotaleImpegnateMagazzino, g_DecimaliQta)
                Else
                    TotaleQta = FormatNumber(TotaleCariche - TotaleScariche, g_DecimaliQta)
                    TotaleQtaMagazzino = FormatNumber(TotaleCaricheMagazzino - TotaleScaricheMagazzino, g_DecimaliQta)
                End If

                ' One UPDATE per article is added to a batch string. Str writes numbers with a
                ' period as the decimal separator whatever the culture, and a zero result is
                ' stored as Null.
                StrSQLUpdateInMassa &= "UPDATE TabellaArticoli SET "
                'qta
                If TotaleQta <> 0 Then StrSQLUpdateInMassa &= "Qta = " & Str(TotaleQta) & ", " Else StrSQLUpdateInMassa &= "Qta = Null, "
                'qta Magazzino
                If TotaleQtaMagazzino <> 0 Then
                    ' The column name is built from the warehouse code; for example, code 01
                    ' targets QtaMagazzino01.
                    StrSQLUpdateInMassa &= "QtaMagazzino" & CodiceMagazzinoTMP & " = " & Str(TotaleQtaMagazzino) & ", "
                Else
                    StrSQLUpdateInMassa &= "QtaMagazzino" & CodiceMagazzinoTMP & " = Null, "
                End If

                ' Open order quantities come from the all-warehouse totals, not from the selected
                ' warehouse.
                If TotaleOrdinateCliente <> 0 Then StrSQLUpdateInMassa &= "OrdinatiPerCliente = " & Str(TotaleOrdinateCliente) & ", " Else StrSQLUpdateInMassa &= "OrdinatiPerCliente = Null, "
                If TotaleOrdinateFornitore <> 0 Then StrSQLUpdateInMassa &= "OrdinatiAFornitore = " & Str(TotaleOrdinateFornitore) & " " Else StrSQLUpdateInMassa &= "OrdinatiAFornitore = Null "
                StrSQLUpdateInMassa &= " WHERE Codice = '" & ConvertiInStringa(Codice) & "'; "

                ContaRecordRiallineati += 1
                ContaRecordInsert += 1

                ' The batch is sent every 300 articles, and the string and partial counter are
                ' then reset.
                If ContaRecordRiallineati Mod 300 = 0 Then
                    cmd.CommandText = StrSQLUpdateInMassa
                    cmd.Connection = ConnessioneDB
                    cmd.ExecuteNonQuery()
                    cmd.Dispose()

                    StrSQLUpdateInMassa = ""
                    ContaRecordInsert = 0
                Else
                    ' This sends the last partial batch. For example, with 650 rows, 650 Mod 300 =
                    ' 50, so once the counter is past 600 the batch is sent when 50 updates have
                    ' built up, at row 650. When the row count is an exact multiple of 300, the
                    ' branch above already sent everything.
                    If ContaRecordRiallineati > (Val(DataTableArticoliDaRiallineare.Rows.Count) - Val(DataTableArticoliDaRiallineare.Rows.Count) Mod 300) And ContaRecordInsert = (Val(DataTableArticoliDaRiallineare.Rows.Count) Mod 300) Then
                        cmd.CommandText = StrSQLUpdateInMassa
                        cmd.Connection = ConnessioneDB
                        cmd.ExecuteNonQuery()
                        cmd.Dispose()

                        StrSQLUpdateInMassa = ""
                        ContaRecordInsert = 0
                    End If
                End If

                ' DoEvents repaints the grid and lets the cancel box be ticked while a slice is
                ' running.
                System.Windows.Forms.Application.DoEvents()
            Next

            'AZZERA TUTTO SE QTA=0....
            StrSQL = "UPDATE TabellaArticoli SET Qta = Null " _
                & "WHERE Qta < 0.0000001 and Qta > -0.0000001 and Indice MOD " & TotaleSTEP & " = " & i & "; "

            StrSQL &= "UPDATE TabellaArticoli SET OrdinatiPerCliente = Null " _
                & "WHERE OrdinatiPerCliente = 0 and Indice MOD " & TotaleSTEP & " = " & i & "; "

            StrSQL &= "UPDATE TabellaArticoli SET OrdinatiAFornitore = Null " _
                & "WHERE OrdinatiAFornitore = 0 and Indice MOD " & TotaleSTEP & " = " & i & "; "

            ' These three statements run for every article in the slice, including those not
            ' updated above. They set to Null any Qta within ±0.0000001, and any order quantity
            ' equal to zero.
            cmd.CommandText = StrSQL
            cmd.Connection = ConnessioneDB
            cmd.ExecuteNonQuery()
            cmd.Dispose()

            Cronometro.Stop()
            Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
            Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Griglia.Rows(Griglia.RowCount - 1).Cells(0).FormattedValue & " ... Eseguito in " & FormatNumber(Cronometro.Elapsed.TotalSeconds, 2) & " secondi"
            Cronometro.Reset()
            System.Windows.Forms.Application.DoEvents()

            ' Cancel is checked only after a slice has finished. The slices already written stay
            ' in the database, the later slices are not recalculated, and the box is cleared so
            ' the next run can start.
            If AnnullaRiallineamento.Checked = True Then
                Cronometro.Start()
                Griglia.Rows.Add()
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = "Procedura annullata ..."
                Griglia.Refresh()
                AnnullaRiallineamento.Checked = False
                If g_DisabilitaLogOperazioni = False Then Call ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Avvio procedura di riallineamento giacenze articoli annullata", False)
                Exit Sub
            End If
        Next


        'Step_N..Layout
        Cronometro.Start()
        ' After the loop i equals TotaleSTEP, so this label reads "STEP 32 di 32". This step only
        ' adds the closing log row; it does no database work.
        Griglia.Rows.Add()
        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = "STEP " & i + 2 & " di " & TotaleSTEP + 2 & "  --> Pulizia record temporanei"
        Griglia.Refresh()
        Cronometro.Stop()
        Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = Color.LightGreen
        Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.ForeColor = Color.Gray
        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Griglia.Rows(Griglia.RowCount - 1).Cells(0).FormattedValue & " ... Eseguita in " & FormatNumber(Cronometro.Elapsed.TotalSeconds, 2) & " secondi"
        Cronometro.Reset()
        ' The success message is logged only when all 30 slices ran without a cancel.
        If g_DisabilitaLogOperazioni = False Then Call ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Avvio procedura di riallineamento giacenze articoli conclusa con successo", False)

    End Sub


    ''' <summary>
    ''' The grid is a read-only log, so clearing the selection keeps any row from being highlighted.
    ''' </summary>
    Private Sub Griglia_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles Griglia.RowsAdded

        ' Each new row scrolls the log so the last three rows are on screen. For example, with 10
        ' rows the first row shown is index 7.
        If Griglia.RowCount > 3 Then Griglia.FirstDisplayedScrollingRowIndex = Griglia.RowCount - 3
    End Sub

End Class
