' Sets up the main window after the user is chosen: title, parameters, user permissions, the
' section grid that rebuilds the tab panel, the working warehouse and the information box, then
' starts the background loader and three timers. The section grid is filled either from seven
' built-in names or from the saved variables F_PrimoAvvio_NomeSezione0 to 6, and only then is
' AggiornaSituazioneSezioni called. On the dashboard, DimensionaGrigliaAnniMesi builds the month
' grid, CaricaGrigliaConfrontoAnniMesi fills it with two yearly queries, and
' AggiornaGraficoConfrontoAnniMesi reads the grid's formatted cells back into the chart. The chart
' therefore depends on the grid's column order and on its "< year >" text. The warehouse choice
' writes g_CodiceMagazzino and g_DescrizioneMagazzino, and CompilaGrigliaInfoSoftware reads the
' description.
Imports MySql.Data.MySqlClient

Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

#Region "Avvio"

    ''' <summary>
    ''' Apertura della finestra principale dopo la selezione utente: parametri, sezioni, permessi,
    ''' magazzini, informazioni e timer (i dati delle sezioni si caricano nel primo Activated, con
    ''' g_PrimoAvvio impostato dalla selezione database).
    ''' </summary>
    Private Sub F_PrimoAvvio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        ' The title joins three parts with "    -    ", giving for example "software    -
        ' database    -    user".
        Me.Text = g_NomeSoftware & "    -    " & g_NomeDatabase & "    -    " & g_Utente

        CaricaParametri()

        'L'amministratore non ha una riga in TabellaUtenti: ha tutti i permessi. Quelli dell'utente
        'si leggono prima delle sezioni, che ne dipendono
        If g_Utente <> "Amministratore" Then
            SettaPermessiUtente()
        End If

        'Sezioni visualizzate (ordine, visibilità, predefinita) e sezione selezionata all'uscita
        DimensionaGrigliaSezioni()
        ' The saved tab is matched on TabPage.Name. If no page has that name, the selection stays
        ' where DimensionaGrigliaSezioni left it.
        If LeggiVarString("F_PrimoAvvio_TabSelezionato") <> "" Then
            For Each Pagina As TabPage In PanelInfo.TabPages
                If Pagina.Name = LeggiVarString("F_PrimoAvvio_TabSelezionato") Then PanelInfo.SelectedTab = Pagina
            Next
        End If

        AggiornaSezionePerMultimagazzino()
        CaricaContenutiGroupBoxInfo()

        DisegnaForm()

        'Loghi e immagini di fine pagina
        BackgroundWorkerCaricaDati.RunWorkerAsync()

        'Notifiche FE automatiche come le ha lasciate questo utente su questo computer
        NotificheFEAutomatiche.Checked = (LeggiVarInteger("F_PrimoAvvio_NotificheFEAutomatiche_" & g_Utente & "_" & My.Computer.Name) = 1)

        TimerFE.Start()
        TimerMessaggi.Start()
        TimerConnessioneDBCloudAttiva.Start()

    End Sub

    ''' <summary>
    ''' Show followed by a Normal WindowState also brings back the log window if it was already open
    ''' and minimised.
    ''' </summary>
    Private Sub LogOperazioni_Click(sender As Object, e As EventArgs) Handles LogOperazioni.Click
        Me.Cursor = Cursors.WaitCursor
        F_LogOperazioni.Show()
        F_LogOperazioni.WindowState = FormWindowState.Normal
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Sezioni"

    ''' <summary>
    ''' Riempie GrigliaSezioni come F_SezioniAvvio (dalle variabili F_PrimoAvvio_*Sezione*), poi
    ''' ricostruisce le schede di PanelInfo e lo rende visibile.
    ''' </summary>
    Public Sub DimensionaGrigliaSezioni()

        ' Unbinds the grid, drops rows, current cell and columns, so every call rebuilds the
        ' columns from nothing instead of adding to old ones.
        GrigliaSezioni.DataSource = Nothing
        GrigliaSezioni.RowCount = 0
        GrigliaSezioni.CurrentCell = Nothing
        GrigliaSezioni.ColumnCount = 0
        GrigliaSezioni.Refresh()

        Dim SezColonnaNome As New DataGridViewTextBoxColumn
        SezColonnaNome.HeaderText = "Sezione"
        SezColonnaNome.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        SezColonnaNome.Width = 126

        Dim Colonna_Su As New DataGridViewButtonColumn
        Colonna_Su.Text = "↑"
        Colonna_Su.UseColumnTextForButtonValue = True
        Colonna_Su.HeaderText = ""
        Colonna_Su.Width = 25

        Dim Colonna_Giu As New DataGridViewButtonColumn
        Colonna_Giu.Text = "↓"
        Colonna_Giu.UseColumnTextForButtonValue = True
        Colonna_Giu.HeaderText = ""
        Colonna_Giu.Width = 25

        Dim SezColonnaVisibile As New DataGridViewCheckBoxColumn
        SezColonnaVisibile.HeaderText = "Visib."
        SezColonnaVisibile.Width = 30

        Dim SezColonnaPredefinita As New DataGridViewImageColumn
        SezColonnaPredefinita.HeaderText = "Pred."
        SezColonnaPredefinita.Width = 30

        Dim SezColonnaCheckPredefinita As New DataGridViewCheckBoxColumn
        SezColonnaCheckPredefinita.HeaderText = "CheckPred."
        SezColonnaCheckPredefinita.Width = 30

        ' Same column indexes as F_SezioniAvvio: 0 name, 1 up, 2 down, 3 default image, 4 visible,
        ' 5 default flag.
        GrigliaSezioni.Columns.Insert(0, SezColonnaNome)
        GrigliaSezioni.Columns.Insert(1, Colonna_Su)
        GrigliaSezioni.Columns.Insert(2, Colonna_Giu)
        GrigliaSezioni.Columns.Insert(3, SezColonnaPredefinita)
        GrigliaSezioni.Columns.Insert(4, SezColonnaVisibile)
        GrigliaSezioni.Columns.Insert(5, SezColonnaCheckPredefinita)
        ' Hidden column 5 holds the default flag as 1 or 0, next to the image in column 3 that
        ' only shows it.
        GrigliaSezioni.Columns(5).Visible = False

        ' An empty first saved name means no layout has been saved yet. The seven built-in
        ' sections are then all visible, and the first one (Dashboard) is the default.
        If LeggiVarString("F_PrimoAvvio_NomeSezione0") = "" Then

            Dim Sezioni() As String = {"Dashboard", "Documenti", "Scadenze", "Sottoscorta", "Memo", "Automezzi", "Lavagna"}
            For Ndx As Integer = 0 To Sezioni.Length - 1
                GrigliaSezioni.Rows.Add()
                GrigliaSezioni.Rows(Ndx).Cells(0).Value = Sezioni(Ndx)
                ' With Ndx = 0 the row gets the default image and flag 1. Every other row gets the
                ' empty image and flag 0.
                GrigliaSezioni.Rows(Ndx).Cells(3).Value = IIf(Ndx = 0, ImmagineSezionePredefinita.Image, ImmagineVuota.Image)
                GrigliaSezioni.Rows(Ndx).Cells(4).Value = 1
                GrigliaSezioni.Rows(Ndx).Cells(5).Value = IIf(Ndx = 0, 1, 0)
            Next

        Else

            ' Exactly seven saved rows, 0 to 6, are read, the same count as the built-in list. A
            ' row is the default when its name equals F_PrimoAvvio_SezionePredefinita. It is
            ' visible only when its saved value is exactly "si".
            For Ndx As Integer = 0 To 6
                GrigliaSezioni.Rows.Add()
                GrigliaSezioni.Rows(Ndx).Cells(0).Value = LeggiVarString("F_PrimoAvvio_NomeSezione" & Ndx)
                If LeggiVarString("F_PrimoAvvio_SezionePredefinita") = LeggiVarString("F_PrimoAvvio_NomeSezione" & Ndx) Then
                    GrigliaSezioni.Rows(Ndx).Cells(3).Value = ImmagineSezionePredefinita.Image
                    GrigliaSezioni.Rows(Ndx).Cells(5).Value = 1
                Else
                    GrigliaSezioni.Rows(Ndx).Cells(3).Value = ImmagineVuota.Image
                    GrigliaSezioni.Rows(Ndx).Cells(5).Value = 0
                End If
                If LeggiVarString("F_PrimoAvvio_VisualizzaSezione" & Ndx) = "si" Then
                    GrigliaSezioni.Rows(Ndx).Cells(4).Value = 1
                Else
                    GrigliaSezioni.Rows(Ndx).Cells(4).Value = 0
                End If
            Next

        End If

        GrigliaSezioni.ClearSelection()

        ' Called only after every row is in place, because it works from the finished grid.
        AggiornaSituazioneSezioni()

        ' PanelInfo is made visible by its timer, once the tabs are in place.
        TimerPanelInfoVisibile.Start()

    End Sub

#End Region

#Region "Magazzini"

    ''' <summary>
    ''' Magazzino di lavoro: quello predefinito per questo database nel file di configurazione
    ''' (impostato in Tabella Magazzini), altrimenti il primo magazzino attivo. La scelta è
    ''' visibile solo con più magazzini.
    ''' </summary>
    Public Sub AggiornaSezionePerMultimagazzino()

        Dim CodicePredefinito As String

        CodiceMagazzino.Items.Clear()
        Magazzino.Items.Clear()
        g_NumeroMagazzini = 0
        For i As Integer = 1 To 20
            If VMagazzini(i, 1) <> "" Then
                CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                Magazzino.Items.Add(VMagazzini(i, 2))
                g_NumeroMagazzini = g_NumeroMagazzini + 1
            End If
        Next

        ' The default code is read from the shared configuration file. The section is the current
        ' database name, and "" is returned when the key is missing.
        CodicePredefinito = LeggiSuIni(g_CartellaCondivisa & "\" & g_FileConfigurazioni, g_NomeDatabase, "CodiceMagazzinoPredefinito", "", False)
        ' With no saved code, or a code that is no longer in the list, the first VMagazzini slot
        ' is used. If that slot is empty as well, the test below fails and the global warehouse
        ' values stay as they were.
        If CodicePredefinito = "" Or Not CodiceMagazzino.Items.Contains(CodicePredefinito) Then
            CodicePredefinito = VMagazzini(1, 1)
        End If

        ' For example, with codes ["A", "B"] and "B" saved, both combos move to index 1, and
        ' g_CodiceMagazzino and g_DescrizioneMagazzino take B's code and description.
        If CodiceMagazzino.Items.Contains(CodicePredefinito) Then
            CodiceMagazzino.SelectedIndex = CodiceMagazzino.Items.IndexOf(CodicePredefinito)
            Magazzino.SelectedIndex = CodiceMagazzino.SelectedIndex
            g_CodiceMagazzino = CodicePredefinito
            g_DescrizioneMagazzino = Magazzino.Text
        End If

        GroupBoxMagazzino.Visible = g_EsistenzaPiuMagazzini

    End Sub

#End Region

#Region "Informazioni"

    ''' <summary>
    ''' Griglia informativa: versione, database, utente, licenza.
    ''' </summary>
    Public Sub CompilaGrigliaInfoSoftware()

        ' Two columns: a grey label on the left and a value that fills the remaining width.
        GrigliaInfoSoftware.DataSource = Nothing
        GrigliaInfoSoftware.Rows.Clear()
        GrigliaInfoSoftware.ColumnCount = 2
        GrigliaInfoSoftware.Columns(0).Width = 80
        GrigliaInfoSoftware.Columns(0).DefaultCellStyle.ForeColor = Color.Gray
        GrigliaInfoSoftware.Columns(1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        GrigliaInfoSoftware.Rows.Add("Versione", g_Versione)
        ' Every "_dati" in the name is removed, and " (cloud)" is added for MySql. For example,
        ' "Azienda_dati" on MySql shows as "Azienda (cloud)".
        GrigliaInfoSoftware.Rows.Add("Database", Replace(g_NomeDatabase, "_dati", "") & IIf(g_TipoDatabase = "MySql", " (cloud)", ""))
        GrigliaInfoSoftware.Rows.Add("Utente", g_Utente)
        If g_TipoLicenza <> "" Then
            GrigliaInfoSoftware.Rows.Add("Licenza", g_TipoLicenza)
        End If
        ' The warehouse row appears only when there are several warehouses and one has been
        ' chosen.
        If g_EsistenzaPiuMagazzini And g_DescrizioneMagazzino <> "" Then
            GrigliaInfoSoftware.Rows.Add("Magazzino", g_DescrizioneMagazzino)
        End If

        GrigliaInfoSoftware.ClearSelection()

    End Sub

#End Region

#Region "Dashboard"

    ''' <summary>
    ''' Griglia mese per mese dell'anno precedente e di quello in corso (vendite, acquisti, saldo),
    ''' base del grafico della dashboard.
    ''' </summary>
    Public Sub DimensionaGrigliaAnniMesi()

        GrigliaAnniMesi.DataSource = Nothing
        GrigliaAnniMesi.RowCount = 1
        GrigliaAnniMesi.CurrentCell = Nothing
        GrigliaAnniMesi.ColumnCount = 0
        GrigliaAnniMesi.Refresh()

        Dim CheckColumn As New DataGridViewCheckBoxColumn()
        CheckColumn.HeaderText = ""
        CheckColumn.Width = 30

        Dim paramCol01 As New DataGridViewTextBoxColumn()
        paramCol01.HeaderText = "Anno"
        paramCol01.DefaultCellStyle.ForeColor = Color.Gray
        paramCol01.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        paramCol01.Width = 60

        Dim paramCol02 As New DataGridViewTextBoxColumn()
        paramCol02.HeaderText = "Mese"
        paramCol02.Width = 70

        Dim paramCol03 As New DataGridViewTextBoxColumn()
        paramCol03.HeaderText = "Vendite"
        paramCol03.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol03.Width = 115

        Dim paramCol04 As New DataGridViewTextBoxColumn()
        paramCol04.HeaderText = "Acquisti"
        paramCol04.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol04.Width = 115

        Dim paramCol05 As New DataGridViewTextBoxColumn()
        paramCol05.HeaderText = "Saldo"
        paramCol05.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        paramCol05.Width = 115

        GrigliaAnniMesi.Columns.Insert(0, CheckColumn)
        GrigliaAnniMesi.Columns.Insert(1, paramCol01)
        GrigliaAnniMesi.Columns.Insert(2, paramCol02)
        GrigliaAnniMesi.Columns.Insert(3, paramCol03)
        GrigliaAnniMesi.Columns.Insert(4, paramCol04)
        GrigliaAnniMesi.Columns.Insert(5, paramCol05)

        ' With sorting off, the rows stay in year-then-month order, which is the order in which
        ' AggiornaGraficoConfrontoAnniMesi adds chart points.
        For i As Integer = 0 To GrigliaAnniMesi.ColumnCount - 1
            GrigliaAnniMesi.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaAnniMesi.Rows.Clear()

    End Sub

    ''' <summary>
    ''' Totali mensili (imponibile con segno, in valore assoluto) dell'anno precedente e di quello in
    ''' corso, con gli stessi criteri di ValorizzaValoriAndamento: vendite = documenti propri per
    ''' DataDocumento, acquisti = documenti da terzi per DataRiferimento.
    ''' </summary>
    Public Sub CaricaGrigliaConfrontoAnniMesi()

        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        ' The first index is 0 for the previous year and 1 for the current year. The month index
        ' runs from 1 to 12, and slot 0 is never used. Months with no documents stay at 0.
        Dim Vendite(1, 12) As Double
        Dim Acquisti(1, 12) As Double
        Dim AnnoIniziale As Integer = Now.Year - 1

        Comando.Connection = ConnessioneDB

        ' Sales are the own documents (DocumentoDaTerzi = 0) that create a credit or debit. They
        ' are grouped by year and month of DataDocumento, from 1 January of the previous year to
        ' 31 December of the current year.
        Comando.CommandText = "Select Year(DataDocumento) as Anno, Month(DataDocumento) as Mese, sum(TabellaDocumenti.TotaleImponibileConSegno) as SommaTotale From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and TabellaParametriDocumenti.DocumentoDaTerzi = 0 and DataDocumento >= '" & ConvertiInDataPerDBMySQL("01/01/" & AnnoIniziale) & "' and DataDocumento <= '" & ConvertiInDataPerDBMySQL("31/12/" & Now.Year) & "' GROUP BY Year(DataDocumento), Month(DataDocumento)"
        Reader = Comando.ExecuteReader
        While Reader.Read
            ' The year offset picks the row. Anno = AnnoIniziale + 1 with Mese = 3 fills
            ' Vendite(1, 3). The signed monthly sum is stored as an absolute value, so a net of
            ' -1500 becomes 1500.
            If Not IsDBNull(Reader("SommaTotale")) Then Vendite(Reader("Anno") - AnnoIniziale, Reader("Mese")) = Math.Abs(Reader("SommaTotale"))
        End While
        Reader.Close()

        ' Purchases use the same filter with DocumentoDaTerzi = 1, but are grouped and limited by
        ' DataRiferimento instead of DataDocumento.
        Comando.CommandText = "Select Year(DataRiferimento) as Anno, Month(DataRiferimento) as Mese, sum(TabellaDocumenti.TotaleImponibileConSegno) as SommaTotale From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and TabellaParametriDocumenti.DocumentoDaTerzi = 1 and DataRiferimento >= '" & ConvertiInDataPerDBMySQL("01/01/" & AnnoIniziale) & "' and DataRiferimento <= '" & ConvertiInDataPerDBMySQL("31/12/" & Now.Year) & "' GROUP BY Year(DataRiferimento), Month(DataRiferimento)"
        Reader = Comando.ExecuteReader
        While Reader.Read
            If Not IsDBNull(Reader("SommaTotale")) Then Acquisti(Reader("Anno") - AnnoIniziale, Reader("Mese")) = Math.Abs(Reader("SommaTotale"))
        End While
        Reader.Close()
        Comando.Dispose()

        GrigliaAnniMesi.Rows.Clear()
        For Anno As Integer = 0 To 1
            For Mese As Integer = 1 To 12
                ' This adds 24 rows, each with the check set, the year as "< year >", the month
                ' name in proper case, and the balance as sales minus purchases. For example, 1000
                ' and 400 give 600, formatted with g_DecimaliValuta decimals.
                GrigliaAnniMesi.Rows.Add(1, "< " & AnnoIniziale + Anno & " >", StrConv(MonthName(Mese), VbStrConv.ProperCase),
                                         FormatNumber(Vendite(Anno, Mese), g_DecimaliValuta),
                                         FormatNumber(Acquisti(Anno, Mese), g_DecimaliValuta),
                                         FormatNumber(Vendite(Anno, Mese) - Acquisti(Anno, Mese), g_DecimaliValuta))
            Next
        Next

    End Sub

    ''' <summary>
    ''' Grafico delle vendite mensili: una serie per anno, nei colori della legenda.
    ''' </summary>
    Public Sub AggiornaGraficoConfrontoAnniMesi()

        Dim NomeSerie As String

        Grafico.Series.Clear()
        Grafico.ResetAutoValues()

        For s As Integer = 0 To GrigliaAnniMesi.RowCount - 1
            NomeSerie = Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4)
            If Grafico.Series.FindByName(NomeSerie) Is Nothing Then
                Grafico.Series.Add(NomeSerie)
                Grafico.Series(NomeSerie).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
                Grafico.Series(NomeSerie).Font = New Font("Arial", 9, FontStyle.Bold)
                ' The current year takes the colour of its legend swatch, and every other year
                ' takes the previous-year colour, both at alpha 160.
                If NomeSerie = CStr(Now.Year) Then
                    Grafico.Series(NomeSerie).Color = Color.FromArgb(160, ColoreLegendaAnnoInCorso.BackColor)
                Else
                    Grafico.Series(NomeSerie).Color = Color.FromArgb(160, ColoreLegendaAnnoPrecedente.BackColor)
                End If
            End If
            ' The X label is the first three letters of the month plus a dot, so "Marzo" becomes
            ' "Mar.". Y is only the sales cell (column 3), parsed back from its formatted text.
            Grafico.Series(NomeSerie).Points.AddXY(Mid(GrigliaAnniMesi.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(GrigliaAnniMesi.Rows(s).Cells(3).FormattedValue))
        Next

    End Sub

#End Region

End Class
