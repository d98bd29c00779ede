''' <summary>
''' Lists scheduled interventions from TabellaInterventiProgrammati in GrigliaInterventi, filtered
''' by the Stato, IndiceRagioneSociale, DescrizioneIntervento, Mese and Anno controls. From that
''' list the user can change each row's Stato, delete rows, and export the visible rows to xlsx or
''' txt. AggiornaInterventi generates the next occurrence of every programme: it reloads all
''' programmes into the hidden GrigliaProgrammazioniTMP and matches each one against the newest
''' intervention in the hidden GrigliaInterventiTMP. It collects DELETE and INSERT statements in
''' QueryDaInviarePerCloud and runs them as a single batch. GrigliaInterventiTMP is filled only by
''' AggiornaGrigliaInterventi, so Load fills it before any regeneration, and every regeneration path
''' calls AggiornaGrigliaInterventi afterwards to reload it. Grid columns are read everywhere by
''' position, so moving a column in DimensionaGrigliaInterventi or in either TMP builder changes
''' what every Cells(n) reference reads.
''' </summary>
Public Class F_InterventiProgrammati

    ''' <summary>
    ''' Becomes True right after a delete through the image column and stays so until the next
    ''' MouseDown, so a Click that arrives without a fresh MouseDown only clears the selection.
    ''' </summary>
    Private NoGrigliaClick As Boolean
    ''' <summary>
    ''' Accumulates semicolon-terminated SQL statements that are sent as one command.
    ''' AggiornaInterventi and SalvaModifiche reset it to empty before building a batch, and
    ''' AggiornaSituazioneInterventiProgrammati appends to it once per programme row.
    ''' </summary>
    Dim QueryDaInviarePerCloud As String
    ''' <summary>
    ''' When True, the next Activated event regenerates the interventions, reloads the grid once and
    ''' clears the flag. It is Public so that it can be set from outside the form.
    ''' </summary>
    Public AggiornaGrigliaInterventiInActivated As Boolean

    Private Sub F_InterventiProgrammati_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Passes the form Name, its size and its WindowState converted to an integer, so that
        ' Shown can read back the Full, Width and Height keys under the same Name section.
        SalvaDimensioniDelForm(Name, CStr(Width), CStr(Height), CInt(WindowState))
    End Sub

    Private Sub F_InterventiProgrammati_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        ' Nothing is restored without the ini file. Full "No" restores the saved size and centres
        ' the form, Full "Si" maximises it, and any other value keeps the designer size.
        If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            'RECUPERO DIMENSIONI FORM PRECEDETEMENTE IMPOSTATI PRIMA DI CHIUDERE
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "No" Then
                ' Width and Height must hold numbers whenever Full is "No", because they go
                ' straight through CInt.
                Me.Width = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Width", "", False))
                Me.Height = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Height", "", False))
                ' Centres with integer division on the working area. For example, a working area
                ' 1920 wide and a form 1000 wide give Left = 960 - 500 = 460.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "Si" Then
                WindowState = FormWindowState.Maximized
            End If
        End If

    End Sub

    Private Sub F_InterventiProgrammati_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated

        ' The flag is cleared only after both refreshes succeed, so an exception in either leaves
        ' it set for the next activation.
        If AggiornaGrigliaInterventiInActivated = True Then
            AggiornaInterventi()
            AggiornaGrigliaInterventi()
            AggiornaGrigliaInterventiInActivated = False
        End If

    End Sub

    Private Sub F_InterventiProgrammati_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' The shared icon is applied only when the global flag says it has been set.
        If g_IconaFormImposta = True Then Icon = g_IconaForm

        Text = "BelneNix    -    Interventi Programmati"
        ' The three grids get the same fonts. The hidden TMP grids are styled too, although only
        ' their cell values are read.
        GrigliaInterventi.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaInterventi.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaInterventi.DefaultCellStyle.ForeColor = Color.Black

        GrigliaInterventiTMP.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaInterventiTMP.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaInterventiTMP.DefaultCellStyle.ForeColor = Color.Black

        GrigliaProgrammazioniTMP.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaProgrammazioniTMP.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaProgrammazioniTMP.DefaultCellStyle.ForeColor = Color.Black

        ' The blank first item means "any year": Val("") is 0, and AggiornaGrigliaInterventi skips
        ' the Anno condition for 0.
        Anno.Items.Add("")

        ' i runs from -1 to 5, so with a current year Y the items are Y+1, Y, Y-1 … Y-5, seven
        ' years in total after the blank item.
        For i = -1 To 5
            Anno.Items.Add(Year(Now) - i)
        Next
        ' Both combos are filled before the first query, so the filter controls already hold their
        ' lists when the grid loads.
        CaricaComboDescrizioneInterventoProgrammato()
        CaricaComboRagioneSocialeRic()

        ' The default filter shows only interventions that are not yet fixed. ResetCampi restores
        ' the same default.
        Stato.Text = "Da Fissare"

        ' Load only reads the data. Regeneration of the next occurrences happens on the Aggiorna
        ' button or on Activated when the flag is set.
        Call AggiornaGrigliaInterventi()

    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Close()
    End Sub

    ''' <summary>
    ''' Regenerates the next intervention of each programme. It reloads GrigliaProgrammazioniTMP,
    ''' lets AggiornaSituazioneInterventiProgrammati append the statements for each row, and then
    ''' executes the whole batch at once. It relies on GrigliaInterventiTMP as last loaded by
    ''' AggiornaGrigliaInterventi, and it does not refresh any grid itself.
    ''' </summary>
    Sub AggiornaInterventi()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        Cursor = Cursors.WaitCursor

        ' Programmes are always read fresh from TabellaProgrammazioneInterventi, so edits made in
        ' the programme form are picked up here.
        AggiornaGrigliaProgrammazioniTMP()

        ' The batch starts empty so that statements from an earlier SalvaModifiche or regeneration
        ' are never re-run.
        QueryDaInviarePerCloud = ""

        If GrigliaProgrammazioniTMP.RowCount > 0 Then
            ' Row numbers are passed as indexes into GrigliaProgrammazioniTMP. Every row appends
            ' either a single INSERT or a DELETE followed by an INSERT.
            For NumeroRigaTMP = 0 To GrigliaProgrammazioniTMP.RowCount - 1
                AggiornaSituazioneInterventiProgrammati(NumeroRigaTMP)
            Next
        End If

        ' The whole batch goes to ConnessioneDB as one multi-statement command. When the programme
        ' grid is empty, no command is executed.
        If QueryDaInviarePerCloud <> "" Then
            Comando.CommandText = QueryDaInviarePerCloud
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Rebuilds GrigliaInterventi as an unbound grid of 22 columns, which AggiornaGrigliaInterventi
    ''' fills by index. The grid is hidden while its columns are replaced, so the user never sees it
    ''' half built.
    ''' </summary>
    Sub DimensionaGrigliaInterventi()

        GrigliaInterventi.Visible = False

        ' Unbinds the grid and drops every column, which also removes the rows, so each refresh
        ' starts from an empty grid.
        GrigliaInterventi.DataSource = Nothing
        GrigliaInterventi.RowCount = 1
        GrigliaInterventi.CurrentCell = Nothing
        GrigliaInterventi.ColumnCount = 0
        GrigliaInterventi.Refresh()

        ' Index map: 0 Indice, 1 IndiceAnagrafica, 2 CodiceAnagrafica, 3 RagioneSociale, 4–11
        ' destination fields, 12 DescrizioneDestinazione, 13 DescrizioneInterventoProgrammato, 14
        ' IndiceAssociatoProgrammazione, 15 Mese, 16 Anno, 17 DataCompleta, 18 Stato combo, 19
        ' delete image, 20 IndiceDestinazione, 21 modified flag.
        Dim NuovaColonna1 As New DataGridViewTextBoxColumn()
        NuovaColonna1.HeaderText = "Indice"
        NuovaColonna1.ReadOnly = True

        Dim NuovaColonna2 As New DataGridViewTextBoxColumn()
        NuovaColonna2.HeaderText = "IndiceAnagrafica"
        NuovaColonna2.ReadOnly = True

        Dim NuovaColonna3 As New DataGridViewTextBoxColumn()
        NuovaColonna3.HeaderText = ""
        NuovaColonna3.Width = 50
        NuovaColonna3.ReadOnly = True

        Dim NuovaColonna4 As New DataGridViewTextBoxColumn()
        NuovaColonna4.HeaderText = "Ragione Sociale"
        NuovaColonna4.Width = 150
        NuovaColonna4.ReadOnly = True

        Dim NuovaColonna5 As New DataGridViewTextBoxColumn()
        NuovaColonna5.HeaderText = "Destinazione"
        NuovaColonna5.Width = 100
        NuovaColonna5.ReadOnly = True

        Dim NuovaColonna6 As New DataGridViewTextBoxColumn()
        NuovaColonna6.HeaderText = "Indirizzo"
        NuovaColonna6.Width = 300
        NuovaColonna6.ReadOnly = True

        Dim NuovaColonna7 As New DataGridViewTextBoxColumn()
        NuovaColonna7.HeaderText = "Cap"
        NuovaColonna7.Width = 60
        NuovaColonna7.ReadOnly = True

        Dim NuovaColonna8 As New DataGridViewTextBoxColumn()
        NuovaColonna8.HeaderText = "Comune"
        NuovaColonna8.Width = 150
        NuovaColonna8.ReadOnly = True

        Dim NuovaColonna9 As New DataGridViewTextBoxColumn()
        NuovaColonna9.HeaderText = "Provincia"
        NuovaColonna9.Width = 40
        NuovaColonna9.ReadOnly = True

        Dim NuovaColonna10 As New DataGridViewTextBoxColumn()
        NuovaColonna10.HeaderText = "Stato"
        NuovaColonna10.Width = 100
        NuovaColonna10.ReadOnly = True

        Dim NuovaColonna11 As New DataGridViewTextBoxColumn()
        NuovaColonna11.HeaderText = "Telefono"
        NuovaColonna11.Width = 100
        NuovaColonna11.ReadOnly = True

        Dim NuovaColonna12 As New DataGridViewTextBoxColumn()
        NuovaColonna12.HeaderText = "Zona"
        NuovaColonna12.Width = 100
        NuovaColonna12.ReadOnly = True

        Dim NuovaColonna13 As New DataGridViewTextBoxColumn()
        NuovaColonna13.HeaderText = "c/o"
        NuovaColonna13.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        NuovaColonna13.ReadOnly = True

        Dim NuovaColonna14 As New DataGridViewTextBoxColumn()
        NuovaColonna14.HeaderText = "Descrizione"
        NuovaColonna14.Width = 200
        NuovaColonna14.ReadOnly = True

        Dim NuovaColonna15 As New DataGridViewTextBoxColumn()
        NuovaColonna15.HeaderText = "IndiceAssociatoProgrammazione"
        NuovaColonna15.Width = 100
        NuovaColonna15.ReadOnly = True

        Dim NuovaColonna16 As New DataGridViewTextBoxColumn()
        NuovaColonna16.HeaderText = "Mese"
        NuovaColonna16.DefaultCellStyle.BackColor = Color.WhiteSmoke
        NuovaColonna16.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        NuovaColonna16.Width = 80
        NuovaColonna16.ReadOnly = True

        Dim NuovaColonna17 As New DataGridViewTextBoxColumn()
        NuovaColonna17.HeaderText = "Anno"
        NuovaColonna17.Width = 50
        NuovaColonna17.ReadOnly = True

        Dim NuovaColonna18 As New DataGridViewTextBoxColumn()
        NuovaColonna18.HeaderText = "Data"
        ' Only this column gets a Name. All other code still addresses it as Cells(17).
        NuovaColonna18.Name = "DataCompleta"
        NuovaColonna18.ReadOnly = True

        ' Column 18 is the only user-editable value. Its two items are the states that
        ' SalvaModifiche writes back and that AggiornaSituazioneInterventiProgrammati tests for
        ' "Fissato".
        Dim NuovaColonna19 As New DataGridViewComboBoxColumn()
        NuovaColonna19.HeaderText = "Stato"
        NuovaColonna19.Width = 100
        NuovaColonna19.DropDownWidth = 100
        NuovaColonna19.MaxDropDownItems = 3
        NuovaColonna19.FlatStyle = FlatStyle.Flat
        NuovaColonna19.Items.Add("Da Fissare")
        NuovaColonna19.Items.Add("Fissato")
        NuovaColonna19.ReadOnly = False
        NuovaColonna19.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ' Column 19 shows the same image on every row. A click whose current cell lands here
        ' triggers CancellaInterventoProgrammato.
        Dim NuovaColonna20 As New DataGridViewImageColumn()
        NuovaColonna20.Image = PulsantePerImmagine.Image
        NuovaColonna20.DataPropertyName = ""
        NuovaColonna20.HeaderText = ""
        NuovaColonna20.Name = ""
        NuovaColonna20.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        NuovaColonna20.Width = 30

        Dim NuovaColonna21 As New DataGridViewTextBoxColumn()
        NuovaColonna21.HeaderText = "IndiceDestinazione"
        NuovaColonna21.ReadOnly = True

        ' Column 21 holds "" after loading and "1" once CellBeginEdit runs on the row.
        ' SalvaModifiche writes only the rows where it is non-empty.
        Dim NuovaColonna22 As New DataGridViewTextBoxColumn()
        NuovaColonna22.HeaderText = "RecordModificato"
        NuovaColonna22.ReadOnly = False

        GrigliaInterventi.Columns.Insert(0, NuovaColonna1)
        GrigliaInterventi.Columns.Insert(1, NuovaColonna2)
        GrigliaInterventi.Columns.Insert(2, NuovaColonna3)
        GrigliaInterventi.Columns.Insert(3, NuovaColonna4)
        GrigliaInterventi.Columns.Insert(4, NuovaColonna5)
        GrigliaInterventi.Columns.Insert(5, NuovaColonna6)
        GrigliaInterventi.Columns.Insert(6, NuovaColonna7)
        GrigliaInterventi.Columns.Insert(7, NuovaColonna8)
        GrigliaInterventi.Columns.Insert(8, NuovaColonna9)
        GrigliaInterventi.Columns.Insert(9, NuovaColonna10)
        GrigliaInterventi.Columns.Insert(10, NuovaColonna11)
        GrigliaInterventi.Columns.Insert(11, NuovaColonna12)
        GrigliaInterventi.Columns.Insert(12, NuovaColonna13)
        GrigliaInterventi.Columns.Insert(13, NuovaColonna14)
        GrigliaInterventi.Columns.Insert(14, NuovaColonna15)
        GrigliaInterventi.Columns.Insert(15, NuovaColonna16)
        GrigliaInterventi.Columns.Insert(16, NuovaColonna17)
        GrigliaInterventi.Columns.Insert(17, NuovaColonna18)
        GrigliaInterventi.Columns.Insert(18, NuovaColonna19)
        GrigliaInterventi.Columns.Insert(19, NuovaColonna20)
        GrigliaInterventi.Columns.Insert(20, NuovaColonna21)
        GrigliaInterventi.Columns.Insert(21, NuovaColonna22)

        ' Only columns 2, 3, 12, 13, 15, 16, 18 and 19 stay visible. The hidden ones carry keys
        ' and data that later steps read by index.
        GrigliaInterventi.Columns(0).Visible = False
        GrigliaInterventi.Columns(1).Visible = False
        GrigliaInterventi.Columns(4).Visible = False
        GrigliaInterventi.Columns(5).Visible = False
        GrigliaInterventi.Columns(6).Visible = False
        GrigliaInterventi.Columns(7).Visible = False
        GrigliaInterventi.Columns(8).Visible = False
        GrigliaInterventi.Columns(9).Visible = False
        GrigliaInterventi.Columns(10).Visible = False
        GrigliaInterventi.Columns(11).Visible = False
        GrigliaInterventi.Columns(14).Visible = False
        GrigliaInterventi.Columns(17).Visible = False
        GrigliaInterventi.Columns(20).Visible = False
        GrigliaInterventi.Columns(21).Visible = False

        ' Sorting is disabled, so rows keep the DataCompleta order of the query and the export
        ' follows that same order.
        For NumeroColonna = 0 To GrigliaInterventi.ColumnCount - 1
            GrigliaInterventi.Columns(NumeroColonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaInterventi.Visible = True
        GrigliaInterventi.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reloads the visible list from the filter controls, then reloads GrigliaInterventiTMP with
    ''' every intervention for the next regeneration. It also disables SalvaModifiche, because the
    ''' rebuild discards any edits and modified flags still pending.
    ''' </summary>
    Sub AggiornaGrigliaInterventi()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim lettore As MySql.Data.MySqlClient.MySqlDataReader

        Cursor = Cursors.WaitCursor

        DimensionaGrigliaInterventi()

        ' "Indice > 0" is always true for stored rows, so each optional filter can simply append "
        ' and …".
        g_Comando = " Select * from TabellaInterventiProgrammati Where Indice > 0 "

        ' "Tutti" removes the Stato condition. Any other text, including an empty one, is matched
        ' exactly.
        If Stato.Text <> "Tutti" Then
            g_Comando = g_Comando & " and Stato = '" & ConvertiInStringa(Stato.Text) & "'"
        End If
        ' Val turns an empty or non-numeric index into 0, which means "any client". For example,
        ' "42" adds " and IndiceAnagrafica = 42".
        If Val(IndiceRagioneSociale.Text) <> 0 Then
            g_Comando = g_Comando & " and IndiceAnagrafica = " & Val(IndiceRagioneSociale.Text) & ""
        End If
        If DescrizioneIntervento.Text <> "" Then
            g_Comando = g_Comando & " and DescrizioneInterventoProgrammato = '" & ConvertiInStringa(DescrizioneIntervento.Text) & "'"
        End If
        ' Mese is matched as the same text that the combo shows, which is also the text stored by
        ' the INSERT in AggiornaSituazioneInterventiProgrammati.
        If Mese.Text <> "" Then
            g_Comando = g_Comando & " and Mese = '" & Mese.Text & "'"
        End If
        If Val(Anno.Text) <> 0 Then
            g_Comando = g_Comando & " and Anno = " & Val(Anno.Text) & ""
        End If

        ' The query orders by DataCompleta, so the soonest intervention appears first.
        g_Comando = g_Comando & " ORDER BY DataCompleta "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        lettore = Comando.ExecuteReader()

        If lettore.HasRows Then
            ' Each read adds a row and fills it by index through RowCount - 1. Cell 19 keeps the
            ' column image, and cell 21 starts empty, meaning "not modified".
            Do While lettore.Read()
                GrigliaInterventi.Rows.Add()
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(0).Value = lettore("Indice")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(1).Value = lettore("IndiceAnagrafica")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(2).Value = lettore("CodiceAnagrafica")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(3).Value = lettore("RagioneSociale")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(4).Value = lettore("RagioneSocialeDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(5).Value = lettore("IndirizzoDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(6).Value = lettore("CapDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(7).Value = lettore("ComuneDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(8).Value = lettore("ProvinciaDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(9).Value = lettore("StatoDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(10).Value = lettore("TelefonoDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(11).Value = lettore("ZonaDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(12).Value = lettore("DescrizioneDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(13).Value = lettore("DescrizioneInterventoProgrammato")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(14).Value = lettore("IndiceAssociatoProgrammazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(15).Value = lettore("Mese")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(16).Value = lettore("Anno")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(17).Value = lettore("DataCompleta")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(18).Value = lettore("Stato")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(20).Value = lettore("IndiceDestinazione")
                GrigliaInterventi.Rows(GrigliaInterventi.RowCount - 1).Cells(21).Value = ""
            Loop
        End If

        ' The reader is closed before AggiornaGrigliaInterventiTMP runs its own query on the same
        ' ConnessioneDB.
        lettore.Close()

        ' The hidden grid is reloaded without the filters, so regeneration always sees every
        ' intervention and not just the visible ones.
        AggiornaGrigliaInterventiTMP()

        SalvaModifiche.Enabled = False

        Cursor = Cursors.Default

        GrigliaInterventi.ClearSelection()

    End Sub

    ''' <summary>
    ''' Binds GrigliaProgrammazioniTMP to every programme row. AutoGenerateColumns is off, so only
    ''' the 17 declared columns exist, at the indexes AggiornaSituazioneInterventiProgrammati reads:
    ''' 0 Indice, 1–11 client and destination, 12 Mese, 13 DescrizioneInterventoProgrammato, 14
    ''' DescrizioneDestinazione, 15 IndiceDestinazione, 16 Cadenza.
    ''' </summary>
    Sub AggiornaGrigliaProgrammazioniTMP()

        GrigliaProgrammazioniTMP.DataSource = Nothing
        GrigliaProgrammazioniTMP.RowCount = 1
        GrigliaProgrammazioniTMP.CurrentCell = Nothing
        GrigliaProgrammazioniTMP.ColumnCount = 0
        GrigliaProgrammazioniTMP.Refresh()

        GrigliaProgrammazioniTMP.AutoGenerateColumns = False

        Dim Query As New String("Select * From TabellaProgrammazioneInterventi WHERE Indice > 0 ORDER BY Indice")

        Try

            Dim dataset = New DataSet()
            Dim datadapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Query, ConnessioneDB)
            ' When Fill fails, the catch shows the message and no columns are added, so the grid
            ' stays without rows and AggiornaInterventi appends nothing.
            datadapter.Fill(dataset, "TabellaProgrammazioneInterventi")

            Dim Colonna10 As New DataGridViewTextBoxColumn()
            Colonna10.DataPropertyName = "Indice"
            Colonna10.HeaderText = "Indice"
            Colonna10.Name = "Indice"

            Dim Colonna20 As New DataGridViewTextBoxColumn()
            Colonna20.DataPropertyName = "IndiceAnagrafica"
            Colonna20.HeaderText = "IndiceAnagrafica"
            Colonna20.Name = "IndiceAnagrafica"

            Dim Colonna30 As New DataGridViewTextBoxColumn()
            Colonna30.DataPropertyName = "CodiceAnagrafica"
            Colonna30.HeaderText = "CodiceAnagrafica"
            Colonna30.Name = "CodiceAnagrafica"

            Dim Colonna40 As New DataGridViewTextBoxColumn()
            Colonna40.DataPropertyName = "RagioneSociale"
            Colonna40.HeaderText = "RagioneSociale"
            Colonna40.Name = "RagioneSociale"

            Dim Colonna41 As New DataGridViewTextBoxColumn()
            Colonna41.DataPropertyName = "RagioneSocialeDestinazione"
            Colonna41.HeaderText = "RagioneSocialeDestinazione"
            Colonna41.Name = "RagioneSocialeDestinazione"

            Dim Colonna50 As New DataGridViewTextBoxColumn()
            Colonna50.DataPropertyName = "IndirizzoDestinazione"
            Colonna50.HeaderText = "IndirizzoDestinazione"
            Colonna50.Name = "IndirizzoDestinazione"

            Dim Colonna60 As New DataGridViewTextBoxColumn()
            Colonna60.DataPropertyName = "CapDestinazione"
            Colonna60.HeaderText = "CapDestinazione"
            Colonna60.Name = "CapDestinazione"

            Dim Colonna70 As New DataGridViewTextBoxColumn()
            Colonna70.DataPropertyName = "ComuneDestinazione"
            Colonna70.HeaderText = "ComuneDestinazione"
            Colonna70.Name = "ComuneDestinazione"

            Dim Colonna71 As New DataGridViewTextBoxColumn()
            Colonna71.DataPropertyName = "ProvinciaDestinazione"
            Colonna71.HeaderText = "ProvinciaDestinazione"
            Colonna71.Name = "ProvinciaDestinazione"

            Dim Colonna72 As New DataGridViewTextBoxColumn()
            Colonna72.DataPropertyName = "StatoDestinazione"
            Colonna72.HeaderText = "StatoDestinazione"
            Colonna72.Name = "StatoDestinazione"

            Dim Colonna73 As New DataGridViewTextBoxColumn()
            Colonna73.DataPropertyName = "TelefonoDestinazione"
            Colonna73.HeaderText = "TelefonoDestinazione"
            Colonna73.Name = "TelefonoDestinazione"

            Dim Colonna74 As New DataGridViewTextBoxColumn()
            Colonna74.DataPropertyName = "ZonaDestinazione"
            Colonna74.HeaderText = "ZonaDestinazione"
            Colonna74.Name = "ZonaDestinazione"

            Dim Colonna80 As New DataGridViewTextBoxColumn()
            Colonna80.DataPropertyName = "Mese"
            Colonna80.HeaderText = "Mese"
            Colonna80.Name = "Mese"

            Dim Colonna90 As New DataGridViewTextBoxColumn()
            Colonna90.DataPropertyName = "DescrizioneInterventoProgrammato"
            Colonna90.HeaderText = "DescrizioneInterventoProgrammato"
            Colonna90.Name = "DescrizioneInterventoProgrammato"

            Dim Colonna100 As New DataGridViewTextBoxColumn()
            Colonna100.DataPropertyName = "DescrizioneDestinazione"
            Colonna100.HeaderText = "DescrizioneDestinazione"
            Colonna100.Name = "DescrizioneDestinazione"

            Dim Colonna110 As New DataGridViewTextBoxColumn()
            Colonna110.DataPropertyName = "IndiceDestinazione"
            Colonna110.HeaderText = "IndiceDestinazione"
            Colonna110.Name = "IndiceDestinazione"

            Dim Colonna120 As New DataGridViewTextBoxColumn()
            Colonna120.DataPropertyName = "Cadenza"
            Colonna120.HeaderText = "Cadenza"
            Colonna120.Name = "Cadenza"

            GrigliaProgrammazioniTMP.Columns.Insert(0, Colonna10)
            GrigliaProgrammazioniTMP.Columns.Insert(1, Colonna20)
            GrigliaProgrammazioniTMP.Columns.Insert(2, Colonna30)
            GrigliaProgrammazioniTMP.Columns.Insert(3, Colonna40)
            GrigliaProgrammazioniTMP.Columns.Insert(4, Colonna41)
            GrigliaProgrammazioniTMP.Columns.Insert(5, Colonna50)
            GrigliaProgrammazioniTMP.Columns.Insert(6, Colonna60)
            GrigliaProgrammazioniTMP.Columns.Insert(7, Colonna70)
            GrigliaProgrammazioniTMP.Columns.Insert(8, Colonna71)
            GrigliaProgrammazioniTMP.Columns.Insert(9, Colonna72)
            GrigliaProgrammazioniTMP.Columns.Insert(10, Colonna73)
            GrigliaProgrammazioniTMP.Columns.Insert(11, Colonna74)
            GrigliaProgrammazioniTMP.Columns.Insert(12, Colonna80)
            GrigliaProgrammazioniTMP.Columns.Insert(13, Colonna90)
            GrigliaProgrammazioniTMP.Columns.Insert(14, Colonna100)
            GrigliaProgrammazioniTMP.Columns.Insert(15, Colonna110)
            GrigliaProgrammazioniTMP.Columns.Insert(16, Colonna120)

            ' Binding happens after the columns are inserted, so each column takes its values from
            ' the DataPropertyName it declares.
            GrigliaProgrammazioniTMP.DataSource = dataset.Tables("TabellaProgrammazioneInterventi").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Binds every intervention to GrigliaInterventiTMP, newest DataCompleta first. The first row
    ''' matching a programme is therefore its latest occurrence. Columns: 0 Indice, 1
    ''' IndiceAssociatoProgrammazione, 2 Anno, 3 Stato.
    ''' </summary>
    Sub AggiornaGrigliaInterventiTMP()

        GrigliaInterventiTMP.DataSource = Nothing
        GrigliaInterventiTMP.RowCount = 1
        GrigliaInterventiTMP.CurrentCell = Nothing
        GrigliaInterventiTMP.ColumnCount = 0
        GrigliaInterventiTMP.Refresh()

        GrigliaInterventiTMP.AutoGenerateColumns = False

        Dim Query As New String("Select * From TabellaInterventiProgrammati WHERE Indice > 0 ORDER BY DataCompleta DESC")

        Try

            Dim dataset = New DataSet()
            Dim datadapter = New MySql.Data.MySqlClient.MySqlDataAdapter(Query, ConnessioneDB)
            datadapter.Fill(dataset, "TabellaInterventiProgrammati")

            Dim Colonna10 As New DataGridViewTextBoxColumn()
            Colonna10.DataPropertyName = "Indice"
            Colonna10.HeaderText = "Indice"
            Colonna10.Name = "Indice"

            Dim Colonna20 As New DataGridViewTextBoxColumn()
            Colonna20.DataPropertyName = "IndiceAssociatoProgrammazione"
            Colonna20.HeaderText = "IndiceAssociatoProgrammazione"
            Colonna20.Name = "IndiceAssociatoProgrammazione"

            Dim Colonna30 As New DataGridViewTextBoxColumn()
            Colonna30.DataPropertyName = "Anno"
            Colonna30.HeaderText = "Anno"
            Colonna30.Name = "Anno"

            Dim Colonna40 As New DataGridViewTextBoxColumn()
            Colonna40.DataPropertyName = "Stato"
            Colonna40.HeaderText = "Stato"
            Colonna40.Name = "Stato"

            GrigliaInterventiTMP.Columns.Insert(0, Colonna10)
            GrigliaInterventiTMP.Columns.Insert(1, Colonna20)
            GrigliaInterventiTMP.Columns.Insert(2, Colonna30)
            GrigliaInterventiTMP.Columns.Insert(3, Colonna40)

            GrigliaInterventiTMP.DataSource = dataset.Tables("TabellaInterventiProgrammati").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Decides the next occurrence for one programme row. If the latest linked intervention is
    ''' "Fissato", it inserts a new one Cadenza years later. If the latest is still open, it deletes
    ''' it and inserts it again with the same Anno and the programme's current data. If no
    ''' intervention is linked, it inserts the first one. The statements are only appended to
    ''' QueryDaInviarePerCloud.
    ''' </summary>
    Sub AggiornaSituazioneInterventiProgrammati(NumeroRigaTMP As Long)

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim Operazione As String = ""
        Dim i As Long
        Dim Anno As Long

        If GrigliaProgrammazioniTMP.RowCount = 0 Then Exit Sub

        ' The loop scans newest-first and stops at the first row whose
        ' IndiceAssociatoProgrammazione equals the programme's Indice. Both sides go through Val,
        ' so formatting differences do not matter.
        For i = 0 To GrigliaInterventiTMP.RowCount - 1

            If Val(GrigliaInterventiTMP.Rows(i).Cells(1).FormattedValue) = Val(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(0).FormattedValue) Then
                If GrigliaInterventiTMP.Rows(i).Cells(3).FormattedValue = "Fissato" Then
                    ' The cadence sets the year step. For example, a latest Anno of N gives N+1
                    ' for Annuale, N+2 for Biennale, N+3 for Triennale, and N+1 for any other
                    ' text.
                    Select Case GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(16).FormattedValue
                        Case "Annuale"
                            Anno = Val(GrigliaInterventiTMP.Rows(i).Cells(2).FormattedValue) + 1
                        Case "Biennale"
                            Anno = Val(GrigliaInterventiTMP.Rows(i).Cells(2).FormattedValue) + 2
                        Case "Triennale"
                            Anno = Val(GrigliaInterventiTMP.Rows(i).Cells(2).FormattedValue) + 3
                        Case Else
                            Anno = Val(GrigliaInterventiTMP.Rows(i).Cells(2).FormattedValue) + 1
                    End Select
                    ' The fixed row stays in place. The new row has a later DataCompleta, so the
                    ' next run finds the new row first and recreates it instead of adding another
                    ' year.
                    Operazione = "Crea"
                Else
                    ' An open intervention keeps its year but is rebuilt from the programme, so
                    ' changes to the client, destination or month reach it.
                    Anno = Val(GrigliaInterventiTMP.Rows(i).Cells(2).FormattedValue)
                    Operazione = "Ricrea"
                End If
                ' Exit For leaves i on the matched row, and the DELETE below reads Cells(0) of
                ' that same row.
                Exit For
            End If
        Next

        ' With no linked intervention, the first occurrence goes to this year only if the current
        ' month is strictly before the programme month. For example, current month 3 against
        ' programme month 6 gives this year, while month 6 against 6 gives next year.
        If Operazione = "" Then
            If Now.Date.Month < ConvertiMeseInNumero(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(12).FormattedValue) Then
                Anno = Now.Date.Year
            Else
                Anno = Now.Date.Year + 1
            End If
            Operazione = "Crea"
        End If

        If Operazione = "Ricrea" Then
            ' The row is removed by its own Indice, and the INSERT below replaces it with a new
            ' Indice.
            g_Comando = "DELETE From TabellaInterventiProgrammati WHERE Indice =  " & Val(GrigliaInterventiTMP.Rows(i).Cells(0).FormattedValue) & " "
            QueryDaInviarePerCloud &= g_Comando & ";"
        End If

        If Operazione = "Crea" Or Operazione = "Ricrea" Then

            ' The value list below must follow this column order exactly. A column added here
            ' needs a matching value in the same position.
            g_Comando = "INSERT INTO TabellaInterventiProgrammati (IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, RagioneSocialeDestinazione, IndirizzoDestinazione, CapDestinazione, ComuneDestinazione, ProvinciaDestinazione, StatoDestinazione, TelefonoDestinazione, ZonaDestinazione, Mese, DescrizioneInterventoProgrammato, DescrizioneDestinazione, IndiceAssociatoProgrammazione, Anno, DataCompleta, Stato)"

            g_Comando &= "VALUES ("

            ' Numeric columns are written unquoted after Val. Text cells 2–14 are quoted through
            ' ConvertiInStringa, and they map one to one onto CodiceAnagrafica …
            ' DescrizioneDestinazione.
            g_Comando &= "" & Val(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(1).FormattedValue) & ","

            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(2).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(3).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(4).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(5).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(6).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(7).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(8).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(9).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(10).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(11).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(12).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(13).FormattedValue) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(14).FormattedValue) & "', "

            ' The programme's own Indice becomes IndiceAssociatoProgrammazione, which links the
            ' new row back to it for later runs.
            g_Comando &= "" & Val(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(0).FormattedValue) & ", "
            g_Comando &= "" & Anno & ","
            ' The date string is day/month/year on the first of the programme month. For example,
            ' month 6 with Anno N gives "01/6/N". DateValue parses it under the current culture,
            ' and the result goes through ConvertiInDataPerDBMySQL for the literal.
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(CStr(DateValue("01/" & ConvertiMeseInNumero(GrigliaProgrammazioniTMP.Rows(NumeroRigaTMP).Cells(12).FormattedValue) & "/" & Anno))) & "',"

            ' Every created or recreated occurrence starts as "Da Fissare", whatever state the row
            ' it replaces had.
            g_Comando &= "'Da Fissare'"

            g_Comando &= ")"

            QueryDaInviarePerCloud &= g_Comando & ";"

        End If


    End Sub

    ''' <summary>
    ''' Fills two parallel combos with one entry per client found in the interventions. Item k of
    ''' RagioneSociale and item k of IndiceRagioneSociale always describe the same client, and
    ''' RagioneSocialeRic_SelectedIndexChanged relies on that alignment.
    ''' </summary>
    Sub CaricaComboRagioneSocialeRic()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim lettore As MySql.Data.MySqlClient.MySqlDataReader
        Dim ValorePrecedente As String

        '############################################################################################################
        ValorePrecedente = RagioneSociale.Text
        ' The typed text is saved and restored around Items.Clear, so refreshing the lists does
        ' not reset an active filter.
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()
        RagioneSociale.Text = ValorePrecedente
        '############################################################################################################
        ValorePrecedente = IndiceRagioneSociale.Text
        IndiceRagioneSociale.Text = ""
        IndiceRagioneSociale.Items.Clear()
        IndiceRagioneSociale.Text = ValorePrecedente
        '############################################################################################################

        RagioneSociale.Items.Add("")
        ' Both lists start with a blank item, so the indexes stay aligned and an empty choice
        ' means "any client".
        IndiceRagioneSociale.Items.Add("")

        ' Grouping by both IndiceAnagrafica and RagioneSociale yields each distinct index–name
        ' pair once, ordered by name.
        g_Comando = " select MIN(IndiceAnagrafica) as IndiceAnagrafica, MIN(RagioneSociale) as RagioneSociale from TabellaInterventiProgrammati " &
                    " where Indice > 0 GROUP BY IndiceAnagrafica,RagioneSociale ORDER by RagioneSociale "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        lettore = Comando.ExecuteReader()
        If lettore.HasRows Then
            Do While lettore.Read()
                ' A null name skips the row in both lists together, which keeps the two lists the
                ' same length.
                If IsDBNull(lettore("RagioneSociale")) = False Then
                    RagioneSociale.Items.Add(lettore("RagioneSociale"))
                    IndiceRagioneSociale.Items.Add(lettore("IndiceAnagrafica"))
                End If
            Loop
        End If
        lettore.Close()

    End Sub

    ''' <summary>
    ''' Clears the selected intervention index that CancellaInterventoProgrammato requires.
    ''' </summary>
    Sub PulisciCampi()
        IndiceIntervento.Text = ""
    End Sub

    ''' <summary>
    ''' Loads the description filter from the combo list stored under the programme form's key, so
    ''' the filter offers the same descriptions that programmes are created with.
    ''' </summary>
    Sub CaricaComboDescrizioneInterventoProgrammato()

        ' Any error, such as a failed query or a value that cannot be compared, ends up skipped
        ' silently. The combo then keeps whatever items were added before the error.
        On Error Resume Next

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim lettore As MySql.Data.MySqlClient.MySqlDataReader

        DescrizioneIntervento.Text = ""
        DescrizioneIntervento.Items.Clear()
        DescrizioneIntervento.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_ProgrammazioneInterventi_DescrizioneInterventoProgrammato' ORDER BY NumeroRiga"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        lettore = Comando.ExecuteReader()
        If lettore.HasRows Then
            Do While lettore.Read()
                ' Empty descriptions are skipped. The single blank item added above already stands
                ' for "any description".
                If lettore("Descrizione") <> "" Then
                    DescrizioneIntervento.Items.Add(lettore("Descrizione"))
                End If
            Loop
        End If
        lettore.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Started at the end of each export. The tick returns the progress bar to zero and stops the
    ''' timer, so it fires only once.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As System.Object, e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Any edit start flags the row of the edited cell. SalvaModifiche then writes the Stato of
    ''' flagged rows only.
    ''' </summary>
    Private Sub GrigliaInterventi_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles GrigliaInterventi.CellBeginEdit
        ' Save is enabled before the column check, so it becomes available even when no row gets
        ' flagged.
        SalvaModifiche.Enabled = True
        ' Mono begins the edit of a clicked cell before it selects the row (Windows selects it first).
        If GrigliaInterventi.ColumnCount <= 1 Then
            Exit Sub
        Else
            GrigliaInterventi.Rows(e.RowIndex).Cells(21).Value = "1"
        End If
    End Sub

    Private Sub GrigliaInterventi_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaInterventi.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaInterventi_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaInterventi.CellMouseMove
        ' Columns 18 (Stato combo) and 19 (delete image) are the clickable ones, and they show a
        ' hand cursor. CellMouseLeave puts the default cursor back.
        If e.ColumnIndex = 18 Or e.ColumnIndex = 19 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub GrigliaInterventi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GrigliaInterventi.KeyPress
        Dim asci As Short
        asci = Asc(e.KeyChar)
        ' Esc (character 27) clears the selection and the selected index, so a following delete
        ' asks for a selection first.
        If asci = 27 Then
            IndiceIntervento.Text = ""
            GrigliaInterventi.ClearSelection()
        End If
    End Sub

    Private Sub GrigliaInterventi_MouseDown(sender As Object, e As MouseEventArgs) Handles GrigliaInterventi.MouseDown
        ' Every mouse press re-arms the Click handler after a delete has disabled it.
        NoGrigliaClick = False
    End Sub

    Private Sub GrigliaInterventi_Click(sender As Object, e As EventArgs) Handles GrigliaInterventi.Click

        ' Errors in the handler, for example when CurrentRow is Nothing, are skipped silently
        ' instead of being raised to the user.
        On Error Resume Next

        ' The index is cleared first, so any early exit below leaves no intervention selected.
        IndiceIntervento.Text = ""

        If GrigliaInterventi.SelectedRows.Count = 0 Or GrigliaInterventi.ColumnCount <= 1 Then
            Exit Sub
        End If

        On Error Resume Next

        If NoGrigliaClick = True Then
            GrigliaInterventi.ClearSelection()
            Exit Sub
        End If

        ' Column 0 holds the intervention's Indice. CancellaInterventoProgrammato deletes by this
        ' value, not by its parameter.
        IndiceIntervento.Text = CStr(GrigliaInterventi.Rows(GrigliaInterventi.CurrentRow.Index).Cells(0).FormattedValue)

        NoGrigliaClick = False
        Dim ComP = GrigliaInterventi.CurrentCellAddress
        ' CurrentCellAddress.X is the column index, and 19 is the image column. CodiceAnagrafica
        ' from column 2 is passed only for the log text.
        If ComP.X = 19 Then
            CancellaInterventoProgrammato(GrigliaInterventi.Rows(GrigliaInterventi.CurrentRow.Index).Cells(2).FormattedValue)
            ' Set after the delete, so a Click that follows without a new MouseDown only clears
            ' the selection.
            NoGrigliaClick = True
            Exit Sub
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Deletes the single intervention whose Indice is in IndiceIntervento, after confirmation.
    ''' CodiceAnagrafica is used only in the log line. The grid is reloaded afterwards, so the
    ''' deleted row disappears and GrigliaInterventiTMP no longer holds it.
    ''' </summary>
    Sub CancellaInterventoProgrammato(CodiceAnagrafica As String)

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        ' Val of an empty index is 0, which is treated as "nothing selected".
        If Val(IndiceIntervento.Text) = 0 Then
            MsgBox("Attenzione selezionare l'intervento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Answering No leaves both the database and the grid untouched.
        If MsgBox("Attenzione cancellare la programmazione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        g_Comando = "DELETE from TabellaInterventiProgrammati where Indice = " & Val(IndiceIntervento.Text)

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The log entry is written only after the DELETE has run, and only while operation logging
        ' is enabled.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione intervento programmato" & " (Cod. Anagrafica: " & CodiceAnagrafica & ")", False)

        AggiornaGrigliaInterventi()
        ' The index is cleared after the reload, because the deleted Indice no longer exists.
        PulisciCampi()

    End Sub

    Private Sub RagioneSocialeRic_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RagioneSociale.SelectedIndexChanged
        On Error Resume Next
        ' Copies the index at the same position from the parallel list. A typed name with
        ' SelectedIndex -1 raises an error, which is skipped and leaves the index unchanged.
        IndiceRagioneSociale.Text = IndiceRagioneSociale.Items(RagioneSociale.SelectedIndex)
        On Error GoTo 0
    End Sub

    Private Sub AggiornaSituazioneInterventi_Click(sender As System.Object, e As System.EventArgs) Handles AggiornaSituazioneInterventi.Click
        ' Regeneration comes first. The grid reload that follows also refreshes
        ' GrigliaInterventiTMP for the next run. The client combo is refreshed last, because the
        ' inserted rows may introduce new clients.
        AggiornaInterventi()
        AggiornaGrigliaInterventi()
        CaricaComboRagioneSocialeRic()
        MsgBox("Situazione interventi aggiornata con successo!", MsgBoxStyle.Information)
    End Sub

    Private Sub NuovaProgrammazione_Click(sender As System.Object, e As System.EventArgs) Handles Programmazioni.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        ' Disposing the default instance before ShowDialog makes VB create a fresh one, so the
        ' programme form opens with clean state each time.
        F_ProgrammazioneInterventi.Dispose()
        F_ProgrammazioneInterventi.ShowDialog()
        ActivatedDopoShowDialog(Me)
        F_ProgrammazioneInterventi.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Writes Stato back for every row flagged in column 21, as one batch of UPDATE statements
    ''' keyed by Indice. It then reloads the grid, which clears all flags, and reminds the user that
    ''' regeneration is a separate step.
    ''' </summary>
    Private Sub SalvaModifiche_Click(sender As System.Object, e As System.EventArgs) Handles SalvaModifiche.Click

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        QueryDaInviarePerCloud = ""

        ' With this licence type, the batch is not built and nothing is written.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        For i = 0 To GrigliaInterventi.RowCount - 1
            ' Unflagged rows are skipped even if their displayed Stato differs from the stored
            ' one.
            If GrigliaInterventi.Rows(i).Cells(21).FormattedValue <> "" Then

                g_Comando = "UPDATE TabellaInterventiProgrammati SET "

                ' GetEditedFormattedValue reads what the combo currently shows, so a value still
                ' in edit mode and not yet committed is saved as well.
                g_Comando &= "Stato = '" & ConvertiInStringa(GrigliaInterventi.Rows(i).Cells(18).GetEditedFormattedValue(i, DataGridViewDataErrorContexts.Display)) & "' "
                g_Comando &= "WHERE Indice = " & Val(GrigliaInterventi.Rows(i).Cells(0).FormattedValue) & ""

                QueryDaInviarePerCloud &= g_Comando & ";"

            End If
        Next

        Comando.CommandText = QueryDaInviarePerCloud
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The reload rebuilds the grid from the database, so the saved states show exactly as
        ' stored and every flag is back to empty.
        AggiornaGrigliaInterventi()

        MsgBox("Modifiche salvate con successo!" & vbCrLf & _
               "(Cliccare su ""Aggiorna Interventi"" per aggiornare la situazione degli interventi programmati)", MsgBoxStyle.Information)

        SalvaModifiche.Enabled = False

    End Sub

    Private Sub Cerca_Click(sender As System.Object, e As System.EventArgs) Handles Cerca.Click
        ' The search runs the same reload as any refresh, using the current filter values.
        AggiornaGrigliaInterventi()
    End Sub

    Private Sub Esporta_Click(sender As System.Object, e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

    ''' <summary>
    ''' Exports the visible grid rows to a new workbook through late-bound Excel automation. The
    ''' columns are grid 2, 3, 12, 13, 15, 16 and 18, written into sheet columns A–G. On any error
    ''' it reports the problem and offers the text export instead.
    ''' </summary>
    Sub EsportaExcel()

        On Error GoTo SalvataggioErrore

        ' An empty grid stops the export before any dialog or Excel instance is opened.
        If GrigliaInterventi.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_InterventiProgrammati"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim NomeFileDB As String = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ' The progress bar counts one step per exported row and is reset to zero later by
        ' TimerProgressBarEsportazione.
        ProgressBarMenu.Maximum = GrigliaInterventi.RowCount
        ProgressBarMenu.Value = 0

        ' An existing file is deleted first, so SaveAs writes to a path that is free.
        If IO.File.Exists(SaveFileDialog1.FileName) = True Then
            IO.File.Delete(SaveFileDialog1.FileName)
        End If

        Cursor = Cursors.WaitCursor

        Dim objExcel As Object
        Dim objBook As Object
        Dim objSheet As Object

        ' CreateObject needs Excel to be installed. If it fails, control jumps to
        ' SalvataggioErrore, which offers the txt export.
        objExcel = CreateObject("Excel.Application")
        objBook = objExcel.Workbooks.Add
        objSheet = objBook.Worksheets(1)

        Dim Selezione As String

        ' Row 1 holds the headers. Column A gets a fixed label, and B–G copy the header text of
        ' the exported grid columns.
        objSheet.Range("A1").Value = "Cod."
        objSheet.Range("B1").Value = GrigliaInterventi.Columns(3).HeaderText
        objSheet.Range("C1").Value = GrigliaInterventi.Columns(12).HeaderText
        objSheet.Range("D1").Value = GrigliaInterventi.Columns(13).HeaderText
        objSheet.Range("E1").Value = GrigliaInterventi.Columns(15).HeaderText
        objSheet.Range("F1").Value = GrigliaInterventi.Columns(16).HeaderText
        objSheet.Range("G1").Value = GrigliaInterventi.Columns(18).HeaderText

        'Formattazione colonne
        objSheet.Range("A1").ColumnWidth = 10
        objSheet.Range("B1").ColumnWidth = 50
        objSheet.Range("C1").ColumnWidth = 50
        objSheet.Range("D1").ColumnWidth = 30
        objSheet.Range("E1").ColumnWidth = 15
        objSheet.Range("F1").ColumnWidth = 15
        objSheet.Range("G1").ColumnWidth = 15

        'Formattazione prime righe titoli con font in grassetto e sfondo grigio
        objSheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
        objSheet.Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Color.Gray
        objSheet.Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Color.White

        Dim NumeroRigaTMP As Long

        For NumeroRigaTMP = 0 To GrigliaInterventi.RowCount - 1

            ' Grid row r goes to sheet row r+2, so row 0 lands in row 2 under the headers. The "@"
            ' format stores the cells as text, keeping codes and years exactly as displayed.
            Selezione = "A" & NumeroRigaTMP + 2 & ":B" & NumeroRigaTMP + 2 & ":C" & NumeroRigaTMP + 2 & ":D" & NumeroRigaTMP + 2 & ":E" & NumeroRigaTMP + 2 & ":F" & NumeroRigaTMP + 2 & ":G" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).NumberFormat = "@"

            Selezione = "A" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).Value = GrigliaInterventi.Rows(NumeroRigaTMP).Cells(2).FormattedValue
            Selezione = "B" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).Value = GrigliaInterventi.Rows(NumeroRigaTMP).Cells(3).FormattedValue

            Selezione = "C" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).Value = GrigliaInterventi.Rows(NumeroRigaTMP).Cells(12).FormattedValue
            Selezione = "D" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).Value = GrigliaInterventi.Rows(NumeroRigaTMP).Cells(13).FormattedValue
            Selezione = "E" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).Value = GrigliaInterventi.Rows(NumeroRigaTMP).Cells(15).FormattedValue
            Selezione = "F" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).Value = GrigliaInterventi.Rows(NumeroRigaTMP).Cells(16).FormattedValue
            Selezione = "G" & NumeroRigaTMP + 2
            objSheet.Range(Selezione).Value = GrigliaInterventi.Rows(NumeroRigaTMP).Cells(18).FormattedValue

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next

        ' The workbook is saved to the chosen path, then the Excel instance is closed.
        objBook.SaveAs(SaveFileDialog1.FileName)
        objExcel.Quit()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        BringToFront()

        On Error GoTo 0

        Exit Sub

' Error 57 is reported as a file in use. Any other error is shown with its number and description.
' In both cases the user can fall back to the txt export.
SalvataggioErrore:
        Cursor = Cursors.Default
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then EsportaTXT()


    End Sub

    ''' <summary>
    ''' Writes the same seven columns as the Excel export, one line per visible row. Values are
    ''' separated by semicolons and each line ends with one, for example "C01;Name;…;Da Fissare;".
    ''' It needs nothing but the file system.
    ''' </summary>
    Sub EsportaTXT()

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_InterventiProgrammati"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim NomeFileDB As String

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            NomeFileDB = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = GrigliaInterventi.RowCount
        ProgressBarMenu.Value = 0

        If IO.File.Exists(NomeFileDB) = True Then
            IO.File.Delete(NomeFileDB)
        End If

        Cursor = Cursors.WaitCursor

        ' The file was deleted just above, so opening in append mode still starts a new file.
        Dim writer As New System.IO.StreamWriter(NomeFileDB, True)

        For NumeroRigaTMP = 0 To GrigliaInterventi.RowCount - 1
            writer.WriteLine(GrigliaInterventi.Rows(NumeroRigaTMP).Cells(2).FormattedValue & ";" & _
                             GrigliaInterventi.Rows(NumeroRigaTMP).Cells(3).FormattedValue & ";" & _
                             GrigliaInterventi.Rows(NumeroRigaTMP).Cells(12).FormattedValue & ";" & _
                             GrigliaInterventi.Rows(NumeroRigaTMP).Cells(13).FormattedValue & ";" & _
                             GrigliaInterventi.Rows(NumeroRigaTMP).Cells(15).FormattedValue & ";" & _
                             GrigliaInterventi.Rows(NumeroRigaTMP).Cells(16).FormattedValue & ";" & _
                             GrigliaInterventi.Rows(NumeroRigaTMP).Cells(18).FormattedValue & ";")
            ' The bar advances one step per written line and matches the Maximum set from
            ' RowCount.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        writer.Close()

        Cursor = Cursors.Default

        MsgBox("Esportazione completata!", MsgBoxStyle.Information)

        TimerProgressBarEsportazione.Start()

        BringToFront()

        On Error GoTo 0

    End Sub

    Private Sub InformazioneEsportazione_Click(sender As System.Object, e As System.EventArgs)
        On Error Resume Next
        g_TestoInformazioni = "I file in formato testo (*.txt) possono essere importati da diversi programmi (Excel, Access, ecc.)"
        F_Informazioni.ShowDialog()
        On Error GoTo 0
    End Sub

    Private Sub ResetCampi_Click(sender As Object, e As EventArgs) Handles ResetCampi.Click

        ' Restores the same filter defaults as Load, including Stato "Da Fissare", and reloads the
        ' grid with them.
        IndiceRagioneSociale.Text = ""
        RagioneSociale.Text = ""
        Mese.Text = ""
        Anno.Text = ""
        Stato.Text = "Da Fissare"
        DescrizioneIntervento.Text = ""

        AggiornaGrigliaInterventi()

    End Sub

    ''' <summary>
    ''' Shows the print preview and closes ConnessioneDBL, then stops and disables itself, so each
    ''' start produces one preview.
    ''' </summary>
    Private Sub TimerStampa_Tick(sender As System.Object, e As System.EventArgs) Handles TimerStampa.Tick
        F_AnteprimaDiStampa.Show()
        Cursor = Cursors.Default
        ConnessioneDBL.Close()
        ProgressBarMenu.Value = 0
        TimerStampa.Stop()
        TimerStampa.Enabled = False
    End Sub

    ''' <summary>
    ''' Deletes every intervention currently listed in GrigliaInterventi, which means only the rows
    ''' matching the active filters. The deletes go out as one batch of DELETE statements keyed by
    ''' Indice.
    ''' </summary>
    Private Sub CancellaTuttiGliInterventiProgrammati_Click(sender As System.Object, e As System.EventArgs) Handles CancellaTuttiGliInterventiProgrammati.Click

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim i As Long
        Dim Query As String = ""

        ' The read-only licence type stops the deletion before any confirmation is asked.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, questa operazione cancellerà tutti gli interventi programmati visualizzati.",
                  MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel Or MsgBoxStyle.Critical Or MsgBoxStyle.Question) = MsgBoxResult.Cancel Then Exit Sub
        ' Two confirmations are needed. Cancel on the first or No on the second leaves everything
        ' unchanged.
        If MsgBox("Procedere con la cancellazione?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        For i = 0 To GrigliaInterventi.RowCount - 1

            ' Each listed row adds one DELETE by its Indice, and all of them run as a single
            ' command.
            g_Comando = "DELETE from TabellaInterventiProgrammati where Indice = " & Val(GrigliaInterventi.Rows(i).Cells(0).FormattedValue)

            Query &= g_Comando & ";"

        Next

        ' With no rows listed, the batch is empty and no command is sent, although the log entry
        ' below is still written.
        If Query <> "" Then

            Comando.CommandText = Query
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If

        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione interventi programmati", False)

        ' Both hidden grids are reloaded, so a regeneration that follows treats the affected
        ' programmes as having no intervention and recreates their first occurrence.
        AggiornaGrigliaInterventi()
        AggiornaGrigliaProgrammazioniTMP()

        Call F_MsgBox.Show()


    End Sub


End Class
