' Keeps the calendar form's date selection and appointment grid in step. Mouse and month-button
' events all lead to AggiornaSelezioneCalendario, which turns the selection into one day or a
' Monday–Sunday week, writes it into Dal and Al, updates the labels and then calls
' CaricaAppuntamenti. That method, unless NonEseguireCaricaAppuntamenti is set, rebuilds the grid
' for the chosen view and then runs that view's loaders. The Dal and Al texts are the state every
' later step reads. The MySQL routines build their SQL in the shared g_Comando and run it on
' ConnessioneDB, closing each reader before the next query.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports BelneNix.FunzioniGenerali
Imports System.Globalization

Partial Public Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the two view modes as separate Ifs, so if neither is checked, Dal and Al keep their
    ''' values and only the labels and grid are refreshed.
    ''' </summary>
    Sub AggiornaSelezioneCalendario()

        LabelIntervalloSelezionato.ForeColor = Color.FromArgb(64, 64, 64)

        If VisualizzazioneGiornaliera.Checked = True Then

            Calendario.MaxSelectionCount = 1

            PanelSettimana.BackColor = Color.FromArgb(224, 224, 224)

            ' Every branch assigns the same colour, so the panel colour does not depend on
            ' TipoCalendario.
            Select Case TipoCalendario.Text

                Case "Appuntamenti"
                    PanelGiorno.BackColor = Color.Silver

                Case "Interventi"
                    PanelGiorno.BackColor = Color.Silver

                Case Else
                    PanelGiorno.BackColor = Color.Silver

            End Select


            ' Differing Dal and Al mean a range is still shown, for example after leaving the
            ' weekly view, so the range collapses onto Al. Going from a Monday–Sunday week to the
            ' daily view therefore lands on the Sunday.
            If Dal.Text <> Al.Text Then
                Dal.Text = FormatDateTime(DateValue(Al.Text), DateFormat.ShortDate)
                Calendario.SelectionStart = DateValue(Dal.Text)
            Else
                ' Reassigning the date part drops any time component, so Dal and Al both get the
                ' same short date.
                Calendario.SelectionStart = Calendario.SelectionStart.Date
                Dal.Text = FormatDateTime(Calendario.SelectionStart.Date, DateFormat.ShortDate)
                Al.Text = FormatDateTime(Calendario.SelectionStart.Date, DateFormat.ShortDate)
            End If

            ' The label turns red only when GiornoFestivo reports the selected day as true;
            ' otherwise the default grey set at the top stays.
            If GiornoFestivo(Dal.Text) Then
                LabelIntervalloSelezionato.ForeColor = Color.Red
            Else
                LabelIntervalloSelezionato.ForeColor = Color.FromArgb(64, 64, 64)
            End If

        End If


        If VisualizzazioneSettimanale.Checked = True Then

            ' Seven days is the most the calendar may select, matching the Monday–Sunday range
            ' built below.
            Calendario.MaxSelectionCount = 7

            PanelGiorno.BackColor = Color.FromArgb(224, 224, 224)

            Select Case TipoCalendario.Text

                Case "Appuntamenti"
                    PanelSettimana.BackColor = Color.Silver

                Case "Interventi"
                    PanelSettimana.BackColor = Color.Silver

                Case Else
                    PanelSettimana.BackColor = Color.Silver

            End Select

            Dim dtmStart As DateTime = Calendario.SelectionStart.Date

            'Trovo il lunedì precedente o uguale a dtmStart
            Do Until dtmStart.DayOfWeek = DayOfWeek.Monday
                dtmStart = dtmStart.AddDays(-1)
            Loop

            Dim dtmEnd As Date

            ' Adding six days to the Monday gives the Sunday of the same week.
            dtmEnd = DateAdd(DateInterval.Day, 6, dtmStart)

            Calendario.SelectionRange = New SelectionRange(dtmStart, dtmEnd)

            Dal.Text = FormatDateTime(dtmStart, DateFormat.ShortDate)
            Al.Text = FormatDateTime(dtmEnd, DateFormat.ShortDate)

        End If

        ' Reads the week number from the current culture's calendar, with weeks starting on Monday
        ' and week 1 being the first full such week. Days before the year's first Monday therefore
        ' count as the last week of the previous year.
        Dim dfi As DateTimeFormatInfo = DateTimeFormatInfo.CurrentInfo
        Dim d As Date = DateValue(Dal.Text)

        Dim Cal As Calendar = dfi.Calendar
        LabelNumeroSettimana.Text = Cal.GetWeekOfYear(d, CalendarWeekRule.FirstFullWeek, DayOfWeek.Monday) & "°»"

        ' A range shows as "Dal - Al"; a single day shows as a long date.
        If Dal.Text <> Al.Text Then
            LabelIntervalloSelezionato.Text = Dal.Text + " - " + Al.Text
        Else
            LabelIntervalloSelezionato.Text = FormatDateTime(DateValue(Dal.Text), DateFormat.LongDate)
        End If

        CaricaAppuntamenti()


    End Sub


    ''' <summary>
    ''' Runs on mouse release, so a click or drag is normalised once, after the user finishes.
    ''' </summary>
    Private Sub MonthCalendar1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Calendario.MouseUp

        AggiornaSelezioneCalendario()

    End Sub

    Private Sub MeseAvanti_Click(sender As Object, e As EventArgs) Handles MeseAvanti.Click

        ' DateAdd keeps the day number and clamps it at month end, so the 31st becomes the 30th or
        ' the last day of February. In the weekly view the result then snaps back to its Monday.
        Calendario.SelectionStart = DateAdd(DateInterval.Month, +1, Calendario.SelectionStart.Date)
        AggiornaSelezioneCalendario()

    End Sub

    Private Sub MeseIndietro_Click(sender As Object, e As EventArgs) Handles MeseIndietro.Click

        Calendario.SelectionStart = DateAdd(DateInterval.Month, -1, Calendario.SelectionStart.Date)
        AggiornaSelezioneCalendario()

    End Sub

    Private Sub VisualizzazioneSettimanale_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzazioneSettimanale.MouseUp

        AggiornaSelezioneCalendario()

    End Sub

    Private Sub VisualizzazioneGiornaliera_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzazioneGiornaliera.MouseUp
        AggiornaSelezioneCalendario()
    End Sub

    ''' <summary>
    ''' Fills one grid row per time slot of the day or week in Dal. It needs the columns already
    ''' built, because it writes to fixed column indexes.
    ''' </summary>
    Sub AggiornaIntervalloGriglia()

        ' Exits without touching the grid when the flag is set, when a time field is empty, or
        ' when Dal is not a date by IsDateCris.
        If NonAggiornareParametriIntervalli _
            Or Intervallo.Text = "" Or OraInizio.Text = "" Or OraFine.Text = "" _
            Or IsDateCris(Dal.Text) = False Then Exit Sub

        Dim IntervalloMinuti As Integer

        ' Both bounds use Dal's date, so the slot range is one day's times even in the weekly
        ' view.
        Dim DataOraInizio As DateTime = DateValue(Dal.Text) + " " + TimeValue(OraInizio.Text)
        Dim DataOraFine As DateTime = DateValue(Dal.Text) + " " + TimeValue(OraFine.Text)

        ' Val reads only the leading number of the text, so non-numeric input gives 0, which is
        ' replaced by 60 minutes below.
        IntervalloMinuti = Val(Intervallo.Text)

        Griglia.RowCount = 0

        If IntervalloMinuti = 0 Then IntervalloMinuti = 60

        ' Rows are already cleared, so an empty Al leaves the grid empty.
        If Dal.Text = "" Or Al.Text = "" Then Exit Sub

        ' The end time is included: 08:00 to 10:00 every 30 minutes gives five rows (08:00, 08:30,
        ' 09:00, 09:30, 10:00). If OraFine is before OraInizio, no rows are added.
        While (DataOraInizio <= DataOraFine)

            Griglia.Rows.Add()

            If VisualizzazioneGiornaliera.Checked = True Then

                ' Daily layout: column 1 shows the time and hidden column 7 keeps the full
                ' DateTime of the slot.
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = FormatDateTime(DataOraInizio, DateFormat.ShortTime)
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = DataOraInizio

            Else

                ' Weekly layout: column 0 holds the slot time, and each day n from 0 to 6 uses a
                ' four-column block. Its header is in column 4n+3 and the slot date-time in column
                ' 4n+4, so day 2 reads header 11 and writes column 12.
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = FormatDateTime(DataOraInizio, DateFormat.ShortTime)
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                ' The header gives day and month. The year comes from Dal plus n days, so a week
                ' crossing New Year gives its later days the following year. The cell gets the
                ' date text joined with the time from column 0.
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = DateValue(Griglia.Columns(3).HeaderText & " " & DateValue(Dal.Text).Year) & " " & Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = DateValue(Griglia.Columns(7).HeaderText & " " & DateAdd(DateInterval.Day, +1, DateValue(Dal.Text)).Year) & " " & Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value
                Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(12).Value = DateValue(Griglia.Columns(11).HeaderText & " " & DateAdd(DateInterval.Day, +2, DateValue(Dal.Text)).Year) & " " & Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value
                Griglia.Rows(Griglia.RowCount - 1).Cells(13).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(16).Value = DateValue(Griglia.Columns(15).HeaderText & " " & DateAdd(DateInterval.Day, +3, DateValue(Dal.Text)).Year) & " " & Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value
                Griglia.Rows(Griglia.RowCount - 1).Cells(17).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(20).Value = DateValue(Griglia.Columns(19).HeaderText & " " & DateAdd(DateInterval.Day, +4, DateValue(Dal.Text)).Year) & " " & Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value
                Griglia.Rows(Griglia.RowCount - 1).Cells(21).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(24).Value = DateValue(Griglia.Columns(23).HeaderText & " " & DateAdd(DateInterval.Day, +5, DateValue(Dal.Text)).Year) & " " & Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value
                Griglia.Rows(Griglia.RowCount - 1).Cells(25).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(28).Value = DateValue(Griglia.Columns(27).HeaderText & " " & DateAdd(DateInterval.Day, +6, DateValue(Dal.Text)).Year) & " " & Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value

            End If

            DataOraInizio = DateAdd(DateInterval.Minute, IntervalloMinuti, DataOraInizio)

        End While

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Bolds every date that has at least one record for the current Riferimento and calendar type.
    ''' The selection itself is left unchanged.
    ''' </summary>
    Sub EvidenziaDateConAppuntamentiNelCalendario()

        Dim Comando As New MySqlCommand
        Dim Data As MySqlDataReader


        If NonEseguireCaricaAppuntamenti Then Exit Sub

        ' Clears the old bolding first, so dates that no longer match stop showing as bold.
        Calendario.RemoveAllBoldedDates()

        g_Comando = "Select Data FROM TabellaAppuntamenti WHERE Riferimento = @Riferimento "
        Comando.Parameters.AddWithValue("@Riferimento", Riferimento.Text)
        ' Appuntamenti also counts records with an empty or NULL Tipo. Interventi can be narrowed
        ' to a zone. Any other type adds no Tipo filter.
        Select Case TipoCalendario.Text
            Case "Appuntamenti"
                g_Comando = g_Comando & " and (Tipo = 'Appuntamento' or Tipo = '' or Tipo IS NULL) "
            Case "Interventi"
                g_Comando = g_Comando & " and Tipo = 'Intervento' "
                If ZonaDestinazione.Text <> "" Then
                    g_Comando = g_Comando & " and ZonaDestinazione = @ZonaDestinazione"
                    Comando.Parameters.AddWithValue("@ZonaDestinazione", ZonaDestinazione.Text)
                End If
            Case Else
        End Select

        ' GROUP BY gives one row per stored Data value, and only the 1000 most recent values are
        ' kept.
        g_Comando = g_Comando & " GROUP BY Data Order By Data Desc LIMIT 1000"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Data = Comando.ExecuteReader()

        If Data.HasRows Then

            While Data.Read

                ' DateValue keeps only the date part, so values on the same day with different
                ' times bold the same day.
                Calendario.AddBoldedDate(DateValue(Data("Data")))

            End While

        End If

        ' The reader is closed before UpdateBoldedDates, so the connection has no open reader when
        ' other queries run on it.
        Data.Close()

        ' AddBoldedDate only records the dates; this call repaints the calendar with them.
        Calendario.UpdateBoldedDates()

    End Sub


    ''' <summary>
    ''' Rebuilds the Riferimento list for the current calendar type and keeps the text the user had
    ''' typed or chosen.
    ''' </summary>
    Sub CaricaRiferimenti()

        ' Any statement that raises an error is skipped and execution goes on with the next one,
        ' so the list keeps whatever had been added before the error.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Data As MySqlDataReader

        Dim CopiaText As String = Riferimento.Text

        Riferimento.Text = ""
        Riferimento.Items.Clear()

        ' The empty first item lets the user choose no reference. For a type other than the two
        ' below, it is the only item.
        Riferimento.Items.Add("")

        If TipoCalendario.Text = "Appuntamenti" Then

            ' Appuntamenti takes its references from the configured combo list, in NumeroRiga
            ' order.
            g_Comando = "Select * From TabellaDatiCombo " _
                                & "Where RiferimentoCombo = 'F_CalendarioAppuntamenti_Riferimenti' " _
                                & "ORDER BY NumeroRiga"

            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB

            Data = Comando.ExecuteReader

            If Data.HasRows Then
                While Data.Read
                    If Data("Descrizione") <> "" Then
                        Riferimento.Items.Add(Data("Descrizione"))
                    End If
                End While
            End If

            Data.Close()

        End If

        If TipoCalendario.Text = "Interventi" Then

            ' Interventi instead lists each distinct non-empty Riferimento already used in
            ' TabellaAppuntamenti, in alphabetical order.
            g_Comando = "Select Riferimento From TabellaAppuntamenti " _
                        & "Where Riferimento <> '' GROUP BY Riferimento " _
                        & "ORDER BY Riferimento"

            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB

            Data = Comando.ExecuteReader

            If Data.HasRows Then
                While Data.Read
                    If Data("Riferimento") <> "" Then
                        Riferimento.Items.Add(Data("Riferimento"))
                    End If
                End While
            End If

            Data.Close()

        End If

        ' Puts back the text saved before the list was cleared, which Items.Clear would otherwise
        ' leave empty.
        Riferimento.Text = CopiaText

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Rebuilds the zone list from the distinct non-empty ZonaDestinazione values in
    ''' TabellaAppuntamenti, in alphabetical order, after an empty first item. Errors are skipped as
    ''' in CaricaRiferimenti, and the previous text is put back at the end.
    ''' </summary>
    Sub CaricaZone()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Data As MySqlDataReader

        Dim CopiaText As String = ZonaDestinazione.Text

        ZonaDestinazione.Text = ""
        ZonaDestinazione.Items.Clear()

        ZonaDestinazione.Items.Add("")

        g_Comando = "Select ZonaDestinazione From TabellaAppuntamenti " _
                    & "Where ZonaDestinazione <> '' GROUP BY ZonaDestinazione " _
                    & "ORDER BY ZonaDestinazione"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Data = Comando.ExecuteReader

        If Data.HasRows Then
            While Data.Read
                If Data("ZonaDestinazione") <> "" Then
                    ZonaDestinazione.Items.Add(Data("ZonaDestinazione"))
                End If
            End While
        End If

        Data.Close()

        ZonaDestinazione.Text = CopiaText

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' For each checked view, it sizes the grid, loads the view's data and then loads its
    ''' appointments. It does nothing while NonEseguireCaricaAppuntamenti is set.
    ''' </summary>
    Sub CaricaAppuntamenti()

        If NonEseguireCaricaAppuntamenti Then Exit Sub

        If VisualizzazioneGiornaliera.Checked = True Then

            ' The grid stays hidden while its columns and rows are rebuilt, so the half-built grid
            ' is never shown.
            Griglia.Visible = False

            DimensionaGrigliaGiorno()

            CaricaGrigliaTempGiornaliero()
            CaricaAppuntamentiGiorno()

            Griglia.Visible = True

        End If

        If VisualizzazioneSettimanale.Checked = True Then

            Griglia.Visible = False

            DimensionaGrigliaSettimana()

            CaricaGrigliaTempSettimanale()
            CaricaAppuntamentiSettimana()

            Griglia.Visible = True

        End If

        Griglia.ClearSelection()

        ' When EsistenzaAppuntamentiNonVisibili returns True, a warning says some appointments
        ' fall outside the chosen intervals.
        If EsistenzaAppuntamentiNonVisibili() = True Then
            MsgBox("Attenzione, ci sono uno o più appuntamenti non visibili a causa degli intervalli selezionati.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the daily grid's columns from scratch and then generates the time-slot rows. It
    ''' does nothing when Dal or Al is empty.
    ''' </summary>
    Sub DimensionaGrigliaGiorno()

        If Dal.Text = "" Or Al.Text = "" Then Exit Sub

        ' Unbinding the data source, dropping the current cell and setting ColumnCount to 0 remove
        ' every earlier column, including those of the weekly layout.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        Dim PulsanteVisualizzaInfo As New DataGridViewButtonColumn
        PulsanteVisualizzaInfo.Text = "»"
        PulsanteVisualizzaInfo.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        PulsanteVisualizzaInfo.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
        PulsanteVisualizzaInfo.DataPropertyName = ""
        ' Every button cell shows the column Text "»" instead of a cell value.
        PulsanteVisualizzaInfo.UseColumnTextForButtonValue = True
        PulsanteVisualizzaInfo.HeaderText = ""
        PulsanteVisualizzaInfo.Name = ""
        PulsanteVisualizzaInfo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        PulsanteVisualizzaInfo.Width = 30
        PulsanteVisualizzaInfo.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Dim DescrizioneAppuntamento As New DataGridViewTextBoxColumn
        DescrizioneAppuntamento.HeaderText = "IndiceAppuntamento"
        DescrizioneAppuntamento.Width = 100
        DescrizioneAppuntamento.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Dim OraAppuntamento As New DataGridViewTextBoxColumn
        OraAppuntamento.HeaderText = "Ora"
        OraAppuntamento.ReadOnly = True
        OraAppuntamento.Width = 40
        OraAppuntamento.SortMode = DataGridViewColumnSortMode.NotSortable
        OraAppuntamento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        OraAppuntamento.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        OraAppuntamento.DefaultCellStyle.ForeColor = Color.DarkGray

        Dim Anagrafica As New DataGridViewTextBoxColumn
        Anagrafica.HeaderText = "Anagrafica"
        Anagrafica.ReadOnly = True
        Anagrafica.Width = 300
        Anagrafica.SortMode = DataGridViewColumnSortMode.NotSortable
        Anagrafica.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Anagrafica.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Anagrafica.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Dim TipoAppuntamento As New DataGridViewTextBoxColumn
        TipoAppuntamento.HeaderText = "Tipologia"
        TipoAppuntamento.ReadOnly = True
        TipoAppuntamento.Width = 120
        TipoAppuntamento.SortMode = DataGridViewColumnSortMode.NotSortable
        TipoAppuntamento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        TipoAppuntamento.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Dim Gruppo As New DataGridViewTextBoxColumn
        Gruppo.HeaderText = "Gruppo"
        Gruppo.ReadOnly = True
        Gruppo.Width = 120
        Gruppo.SortMode = DataGridViewColumnSortMode.NotSortable
        Gruppo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Gruppo.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        Dim Descrizione As New DataGridViewTextBoxColumn
        Descrizione.HeaderText = "Descrizione appuntamento"
        Descrizione.ReadOnly = True
        Descrizione.Width = 50
        Descrizione.SortMode = DataGridViewColumnSortMode.NotSortable
        Descrizione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        Dim DataAppuntamento As New DataGridViewTextBoxColumn
        DataAppuntamento.HeaderText = "Data"
        DataAppuntamento.ReadOnly = True
        DataAppuntamento.Width = 50
        DataAppuntamento.SortMode = DataGridViewColumnSortMode.NotSortable
        DataAppuntamento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataAppuntamento.DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
        DataAppuntamento.AutoSizeMode = DataGridViewAutoSizeColumnMode.None

        ' The insertion order fixes the indexes the other methods use: 0 hidden key, 1 time, 2
        ' button, 3 Anagrafica, 4 Gruppo, 5 Tipologia, 6 description and 7 hidden DateTime. Note
        ' that the Gruppo column sits before TipoAppuntamento.
        Griglia.Columns.Insert(0, DescrizioneAppuntamento)
        Griglia.Columns.Insert(1, OraAppuntamento)
        Griglia.Columns.Insert(2, PulsanteVisualizzaInfo)
        Griglia.Columns.Insert(3, Anagrafica)
        Griglia.Columns.Insert(4, Gruppo)
        Griglia.Columns.Insert(5, TipoAppuntamento)
        Griglia.Columns.Insert(6, Descrizione)
        Griglia.Columns.Insert(7, DataAppuntamento)

        Griglia.Columns(0).Visible = False
        Griglia.Columns(7).Visible = False

        ' The slot rows are made only after the columns exist, because AggiornaIntervalloGriglia
        ' writes to cells 1 to 7.
        AggiornaIntervalloGriglia()

        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        Griglia.ClearSelection()

    End Sub

End Class
