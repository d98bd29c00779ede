' Lets the form step forward and backward through stored movement documents, lay out the movement
' grid, and fill that grid with the lines of the current document. The two navigation handlers
' find the next or previous document among those with the same CodiceSpostamentoArticoli, ordered
' by number within the year of the shown date, and cross into the adjacent year when the current
' year runs out. A found document is identified by its Indice, which is written to Indice.Text
' before CaricaSpostamentoArticoli is called; CaricaRigheSpostamento reads the line rows through
' that same Indice.Text. Every query runs on the shared ConnessioneDB, so each reader is closed
' before the next ExecuteReader or further loading. DimensionaGriglia must build the seven columns
' first, because the loader writes into cells 0 to 6 by position.
Imports MySql.Data.MySqlClient

Partial Public Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    Private Sub Avanti_Click(sender As System.Object, e As System.EventArgs) Handles Avanti.Click
        Dim Condizione As Boolean
        Dim CmdGeneric As New MySqlCommand
        Dim RecordSpostamentoArticoli As MySqlDataReader
        Dim Numero As Long

        ' When there are unsaved edits, VerificaModificato decides whether navigation may go on; a
        ' False result leaves the form as it is.
        If Modificato Then
            Condizione = VerificaModificato()
            If Not Condizione Then
                Exit Sub
            End If
        End If

        ' The parameter is added once and stays on CmdGeneric, so every later query in this
        ' handler reuses it when only CommandText changes.
        CmdGeneric.Parameters.AddWithValue("@CodiceSpostamentoArticoli", ConvertiInStringa(CodiceSpostamentoArticoli.Text))

        '!!!!!!!!!! Verifico se esiste il successivo come numero di giornale
        g_Comando = " select Indice from TabellaSpostamentoArticoli where numeroSpostamentoArticoli > " & Val(NumeroSpostamentoArticoli.Text) & "  and CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) & " order by numeroSpostamentoArticoli "
        ' Only HasRows is used from this query, so it just checks whether any higher number exists
        ' in the same year. DateValue fails on a date field that cannot be parsed, and Val turns
        ' non-numeric number text into 0.
        CmdGeneric.CommandText = g_Comando
        CmdGeneric.Connection = ConnessioneDB
        RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

        Condizione = RecordSpostamentoArticoli.HasRows
        If Condizione Then  'esiste record successivo da leggere
            'leggo il successivo di pari data
            RecordSpostamentoArticoli.Close()
            ' Steps to exactly the next number and does not jump to the next stored one. For
            ' example, at number 5 with 8 stored but not 6, the number becomes 6, the lookup below
            ' finds nothing and the form shows an empty document numbered 6.
            NumeroSpostamentoArticoli.Text = Val(NumeroSpostamentoArticoli.Text) + 1
            Numero = Val(NumeroSpostamentoArticoli.Text)

            g_Comando = " select Indice from TabellaSpostamentoArticoli where numeroSpostamentoArticoli = " & Val(NumeroSpostamentoArticoli.Text) & "  and CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) & " "
            CmdGeneric.CommandText = g_Comando
            CmdGeneric.Connection = ConnessioneDB
            RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

            Condizione = RecordSpostamentoArticoli.HasRows
            If Condizione Then  'esiste record successivo da leggere
                RecordSpostamentoArticoli.Read()
                PulisciCampi()
                Indice.Text = RecordSpostamentoArticoli("Indice")
                RecordSpostamentoArticoli.Close()
                ' Indice.Text already holds the found key here, and loading relies on it.
                CaricaSpostamentoArticoli()
            Else       ' record nuovo
                PulisciCampi()
                ' Numero keeps the stepped value because the number field is cleared just before
                ' it is written back.
                NumeroSpostamentoArticoli.Text = Numero
                RecordSpostamentoArticoli.Close()
            End If
        Else
            'Non ci sono piu di pari anno, cerco partendo dal successivo
            RecordSpostamentoArticoli.Close()
            ' Runs when no higher number exists in the shown year. This query only tests whether
            ' the following year has any document with this code.
            g_Comando = " select Indice from TabellaSpostamentoArticoli where CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) + 1 & " "
            CmdGeneric.CommandText = g_Comando
            CmdGeneric.Connection = ConnessioneDB
            RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

            Condizione = RecordSpostamentoArticoli.HasRows
            If Condizione Then  'esiste record successivo da leggere
                RecordSpostamentoArticoli.Close()
                ' Ascending order makes the first row read the lowest-numbered document of the
                ' following year, so moving forward from the last document of a year lands on the
                ' first one of the next.
                g_Comando = " select Indice from TabellaSpostamentoArticoli where CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) + 1 & " order by numeroSpostamentoArticoli"
                CmdGeneric.CommandText = g_Comando
                CmdGeneric.Connection = ConnessioneDB
                RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

                Condizione = RecordSpostamentoArticoli.HasRows
                If Condizione Then  'esiste record successivo da leggere
                    RecordSpostamentoArticoli.Read()
                    PulisciCampi()
                    Indice.Text = RecordSpostamentoArticoli("Indice")
                    RecordSpostamentoArticoli.Close()
                    CaricaSpostamentoArticoli()
                End If
            Else
                ' No later document exists in this year or the next, so the form keeps the current
                ' document.
                RecordSpostamentoArticoli.Close()
            End If
        End If

        ' The flag is cleared on every path that gets past the check above, including the one
        ' where nothing new was loaded.
        Modificato = False

    End Sub

    Private Sub Indietro_Click(sender As System.Object, e As System.EventArgs) Handles Indietro.Click
        Dim Condizione As Boolean
        Dim CmdGeneric As New MySqlCommand
        Dim RecordSpostamentoArticoli As MySqlDataReader
        Dim Numero As Long

        ' Asks for confirmation of unsaved edits exactly as the forward handler does, and stops on
        ' a False result.
        If Modificato Then
            Condizione = VerificaModificato()
            If Not Condizione Then
                Exit Sub
            End If
        End If

        CmdGeneric.Parameters.AddWithValue("@CodiceSpostamentoArticoli", ConvertiInStringa(CodiceSpostamentoArticoli.Text))

        '!!!!!!!!!! Verifico se esiste il precedente come numero di giornale
        g_Comando = " select Indice from TabellaSpostamentoArticoli where numeroSpostamentoArticoli < " & Val(NumeroSpostamentoArticoli.Text) & "  and CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) & " order by numeroSpostamentoArticoli "
        CmdGeneric.CommandText = g_Comando
        CmdGeneric.Connection = ConnessioneDB
        RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

        Condizione = RecordSpostamentoArticoli.HasRows
        If Condizione Then  'esiste record precedente da leggere
            'leggo il precedente di pari data
            RecordSpostamentoArticoli.Close()
            ' Steps back by exactly one. At number 5 with 3 stored but not 4, the form ends up
            ' blank with number 4. From number 1 nothing lower exists, so the search moves to the
            ' previous year.
            NumeroSpostamentoArticoli.Text = Val(NumeroSpostamentoArticoli.Text) - 1
            Numero = Val(NumeroSpostamentoArticoli.Text)

            g_Comando = " select Indice from TabellaSpostamentoArticoli where numeroSpostamentoArticoli = " & Val(NumeroSpostamentoArticoli.Text) & "  and CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) & " "
            CmdGeneric.CommandText = g_Comando
            CmdGeneric.Connection = ConnessioneDB
            RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

            Condizione = RecordSpostamentoArticoli.HasRows
            If Condizione Then  'esiste record precedente da leggere
                RecordSpostamentoArticoli.Read()
                PulisciCampi()
                Indice.Text = RecordSpostamentoArticoli("Indice")
                RecordSpostamentoArticoli.Close()
                CaricaSpostamentoArticoli()
            Else       ' record nuovo
                PulisciCampi()
                NumeroSpostamentoArticoli.Text = Numero
                RecordSpostamentoArticoli.Close()
            End If
        Else
            'Non ci sono piu di pari anno, cerco partendo dal precendete
            RecordSpostamentoArticoli.Close()
            ' Only reached when no lower number exists in the shown year; checks whether the
            ' previous year holds any document with this code.
            g_Comando = " select Indice from TabellaSpostamentoArticoli where CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) - 1 & " "
            CmdGeneric.CommandText = g_Comando
            CmdGeneric.Connection = ConnessioneDB
            RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

            Condizione = RecordSpostamentoArticoli.HasRows
            If Condizione Then  'esiste record precedente da leggere
                RecordSpostamentoArticoli.Close()
                ' Descending order makes the first row read the highest-numbered document of the
                ' previous year, so stepping back from a year's first document lands on the
                ' previous year's last.
                g_Comando = " select Indice from TabellaSpostamentoArticoli where CodiceSpostamentoArticoli = @CodiceSpostamentoArticoli and year(dataSpostamentoArticoli) = " & Year(DateValue(DataSpostamentoArticoli.Text)) - 1 & " order by numeroSpostamentoArticoli desc"
                CmdGeneric.CommandText = g_Comando
                CmdGeneric.Connection = ConnessioneDB
                RecordSpostamentoArticoli = CmdGeneric.ExecuteReader

                Condizione = RecordSpostamentoArticoli.HasRows
                If Condizione Then  'esiste record precedente da leggere
                    RecordSpostamentoArticoli.Read()
                    PulisciCampi()
                    Indice.Text = RecordSpostamentoArticoli("Indice")
                    RecordSpostamentoArticoli.Close()
                    CaricaSpostamentoArticoli()
                End If
            Else
                RecordSpostamentoArticoli.Close()
            End If
        End If

        Modificato = False

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with seven positional columns. The grid stays hidden while it
    ''' is rebuilt, and setting ColumnCount to 0 drops any earlier columns so that repeated calls do
    ''' not pile up extra columns.
    ''' </summary>
    Public Sub DimensionaGriglia()
        Dim ColonnaCodice As New DataGridViewTextBoxColumn
        Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
        Dim ColonnaUM As New DataGridViewTextBoxColumn
        Dim ColonnaQta As New DataGridViewTextBoxColumn
        Dim ColonnaDepositoPartenza As New DataGridViewComboBoxColumn
        Dim ColonnaDepositoArrivo As New DataGridViewComboBoxColumn
        Dim ImmagineCellaScadenze As DataGridViewImageColumn
        Dim i As Integer

        '.DataSource = Nothing = comando per liberare la risorsa
        GrigliaSpostamento.Visible = False
        GrigliaSpostamento.DataSource = Nothing
        GrigliaSpostamento.RowCount = 1
        GrigliaSpostamento.CurrentCell = Nothing
        GrigliaSpostamento.ColumnCount = 0
        GrigliaSpostamento.Refresh()

        ColonnaCodice.HeaderText = "Codice"
        ColonnaCodice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaCodice.Width = 130

        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaDescrizione.Width = 300

        ' Description and UM are read-only and shaded, so only code, quantity and the two
        ' warehouse columns are editable. Fill lets the description take up the width the fixed
        ' columns leave free.
        ColonnaDescrizione.ReadOnly = True
        ColonnaDescrizione.DefaultCellStyle.BackColor = Color.WhiteSmoke
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill


        ColonnaUM.HeaderText = "UM"
        ColonnaUM.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColonnaUM.Width = 40
        ColonnaUM.ReadOnly = True
        ColonnaUM.DefaultCellStyle.BackColor = Color.WhiteSmoke

        ColonnaQta.HeaderText = "Q.tà"
        ColonnaQta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaQta.Width = 80

        With ColonnaDepositoPartenza
            ' DataPropertyName only matters when the grid is bound; DataSource was set to Nothing
            ' above, and both warehouse columns share the same name.
            .DataPropertyName = "Magazzino"
            .HeaderText = "Partenza"
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat
            ' Reads rows 1 to 20 of VMagazzini and skips any row with an empty first element. Each
            ' item has the form "code - description", which is the same text
            ' CaricaRigheSpostamento writes into cells 4 and 5. A combo cell whose value is not
            ' one of its items makes the DataGridView raise its DataError event.
            For i = 1 To 20
                If VMagazzini(i, 1) <> "" Then
                    ColonnaDepositoPartenza.Items.Add(VMagazzini(i, 1) & " - " & VMagazzini(i, 2))
                End If
            Next
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
        ColonnaDepositoPartenza.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ColonnaDepositoPartenza.Width = 170

        With ColonnaDepositoArrivo
            .DataPropertyName = "Magazzino"
            .HeaderText = "Arrivo"
            .DropDownWidth = 160
            .MaxDropDownItems = 3
            .FlatStyle = FlatStyle.Flat
            ' Builds the same list of items for the arrival column, so departure and arrival offer
            ' the same warehouses.
            For i = 1 To 20
                If VMagazzini(i, 1) <> "" Then
                    ColonnaDepositoArrivo.Items.Add(VMagazzini(i, 1) & " - " & VMagazzini(i, 2))
                End If
            Next
            .ReadOnly = False
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End With
        ColonnaDepositoArrivo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ColonnaDepositoArrivo.Width = 170

        ImmagineCellaScadenze = New DataGridViewImageColumn
        ImmagineCellaScadenze.Image = PulsantePerImmagine.Image
        ImmagineCellaScadenze.DataPropertyName = ""
        ImmagineCellaScadenze.HeaderText = ""
        ImmagineCellaScadenze.Name = ""
        ImmagineCellaScadenze.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ImmagineCellaScadenze.Width = 25

        ' The insert positions fix the cell indices used elsewhere: 0 code, 1 description, 2 UM, 3
        ' quantity, 4 departure, 5 arrival, 6 image.
        GrigliaSpostamento.Columns.Insert(0, ColonnaCodice)
        GrigliaSpostamento.Columns.Insert(1, ColonnaDescrizione)
        GrigliaSpostamento.Columns.Insert(2, ColonnaUM)
        GrigliaSpostamento.Columns.Insert(3, ColonnaQta)
        GrigliaSpostamento.Columns.Insert(4, ColonnaDepositoPartenza)
        GrigliaSpostamento.Columns.Insert(5, ColonnaDepositoArrivo)
        GrigliaSpostamento.Columns.Insert(6, ImmagineCellaScadenze)

        ' Seven columns exist at this point, so indices 0 to 6 cover them all. Sorting and
        ' resizing are turned off for each one.
        For i = 0 To 6
            GrigliaSpostamento.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            GrigliaSpostamento.Columns(i).Resizable = DataGridViewTriState.False
        Next

        ' Any error while placing the image in the last row's cell 6 is ignored, for example when
        ' that row has no such cell yet. Normal error handling is restored right after.
        On Error Resume Next
        GrigliaSpostamento.Rows(GrigliaSpostamento.RowCount - 1).Cells(6).Value = PulsantePerImmagine.Image
        On Error GoTo 0


        GrigliaSpostamento.Visible = True
        GrigliaSpostamento.ClearSelection()

    End Sub

    ''' <summary>
    ''' Refills the grid with the lines stored for the document whose key is in Indice.Text, which
    ''' must be set first. NonFareControlloEsistenzaArticoloRipetuto is held True only while the
    ''' rows are being written.
    ''' </summary>
    Public Sub CaricaRigheSpostamento()
        Dim Condizione As Boolean
        Dim CmdGeneric As New MySqlCommand
        Dim RecordTestata As MySqlDataReader
        Dim Comando As String
        Dim i As Integer

        ' Cuts the grid down to one row before the lines are added, so lines from the previously
        ' shown document do not remain.
        GrigliaSpostamento.RowCount = 1
        NonFareControlloEsistenzaArticoloRipetuto = True
        ' Ordering by indice shows the lines in key order. Val turns empty key text into 0.
        Comando = "Select * FROM TabellaRigheSpostamentoArticoli where IndiceSpostamentoArticoli = " & Val(Indice.Text) & " order by indice "

        CmdGeneric.CommandText = Comando
        CmdGeneric.Connection = ConnessioneDB
        RecordTestata = CmdGeneric.ExecuteReader

        i = 0
        Condizione = RecordTestata.HasRows
        If Condizione Then  'esiste record successivo da leggere
            Do Until Not RecordTestata.Read

                ' Each record adds one row, and its values go into row i, with i counting records
                ' from zero.
                GrigliaSpostamento.Rows.Add()


                GrigliaSpostamento.Rows(i).Cells(0).Value = RecordTestata("Codice")
                GrigliaSpostamento.Rows(i).Cells(1).Value = RecordTestata("Descrizione")
                GrigliaSpostamento.Rows(i).Cells(2).Value = RecordTestata("UM")
                Condizione = Not IsDBNull(RecordTestata("Qta"))
                If Condizione Then
                    ' The quantity is formatted to g_DecimaliQta decimals. A null quantity, or one
                    ' whose formatted text converts back to 0, leaves the cell empty instead of
                    ' showing zero.
                    GrigliaSpostamento.Rows(i).Cells(3).Value = FormatNumber(RecordTestata("Qta"), g_DecimaliQta)
                    Condizione = CDbl(GrigliaSpostamento.Rows(i).Cells(3).Value) = 0
                    If Condizione Then
                        GrigliaSpostamento.Rows(i).Cells(3).Value = ""
                    End If
                Else
                    GrigliaSpostamento.Rows(i).Cells(3).Value = ""
                End If
                ' Written as "code - description" so the value matches an item built for the
                ' warehouse combo columns.
                GrigliaSpostamento.Rows(i).Cells(4).Value = RecordTestata("CodiceMagazzinoPartenza") & " - " & TrovaDescrizioneCodiceMagazzino(RecordTestata("CodiceMagazzinoPartenza"))
                GrigliaSpostamento.Rows(i).Cells(5).Value = RecordTestata("CodiceMagazzinoArrivo") & " - " & TrovaDescrizioneCodiceMagazzino(RecordTestata("CodiceMagazzinoArrivo"))

                ' The code of each line whose article does move stock is added to
                ' DataTableArticoliDaImpostareComeDaRiallinare. The call is made once per line, so
                ' a code on two lines is passed twice.
                Condizione = Not ArticoloCheNonMovimentaMagazzino(ConvertiInStringa(GrigliaSpostamento.Rows(i).Cells(0).FormattedValue))
                If Condizione Then
                    DataTableArticoliDaImpostareComeDaRiallinare.Rows.Add(ConvertiInStringa(GrigliaSpostamento.Rows(i).Cells(0).FormattedValue))
                End If


                i = i + 1
            Loop
        End If

        ' The reader is closed before CalcolaTotali runs, because the connection can have only one
        ' open reader.
        RecordTestata.Close()
        CalcolaTotali()
        GrigliaSpostamento.ClearSelection()
        NonFareControlloEsistenzaArticoloRipetuto = False
    End Sub


End Class
