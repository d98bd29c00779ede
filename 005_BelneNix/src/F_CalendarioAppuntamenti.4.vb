' Builds and fills a seven-day appointment grid on the calendar form. DimensionaGrigliaSettimana
' lays out Griglia with one time column followed by four columns per day, starting from the date
' in Dal. The two CaricaGrigliaTemp methods load matching TabellaAppuntamenti rows into the second
' grid, GrigliaTemp, with twenty columns at fixed positions: one loads the Dal date only, the
' other the Dal to Al range. CaricaAppuntamentiSettimana then copies each loaded record into the
' Griglia cells for its day and start time, spreading it down as many rows as its duration covers.
' The fill reads GrigliaTemp cells and Griglia columns by position, so the column orders built by
' the other methods must stay in step with it. TipoCalendario, Riferimento and ZonaDestinazione
' drive the filtering and colouring throughout.
Imports MySql.Data.MySqlClient

Partial Public Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds every column of Griglia for the week starting at Dal. Column 0 holds the time. Day
    ''' I (1 to 7) gets a button column at I*4-3, a hidden index column at I*4-2, the visible entry
    ''' column at I*4-1 and a hidden full-date column at I*4, giving 29 columns in all.
    ''' CaricaAppuntamentiSettimana writes into exactly these positions, so inserting or reordering
    ''' a column here means changing its formulas too.
    ''' </summary>
    Public Sub DimensionaGrigliaSettimana()

        ' se non ha compilato l´intervallo di date non fa nulla
        If Dal.Text = "" Or Al.Text = "" Then
            ' Only emptiness is checked here; text that DateValue cannot parse raises an error in
            ' the loop below.
            Exit Sub
        End If

        Dim Colonna As DataGridViewTextBoxColumn
        ' ColonnaTelefono is used for the visible entry column of each day.
        Dim ColonnaTelefono As DataGridViewTextBoxColumn
        Dim ColonnaIndice As DataGridViewTextBoxColumn
        Dim ColonnaData As DataGridViewTextBoxColumn

        Dim I As Integer
        Dim KolID As Integer
        Dim TempColTitolo As String


        ' The binding is dropped first because a bound DataGridView does not allow RowCount to be
        ' set. Setting ColumnCount to 0 then removes all columns, and the rows with them, before
        ' the layout is built again.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0


        ' RIGA INTESTAZIONE PER GLI ORARI
        ' DEFINISCE LE COLONNE PER LE ORE DELLA GIORNATA
        Colonna = New DataGridViewTextBoxColumn
        ' CaricaAppuntamentiSettimana matches this column's text against each appointment's start
        ' time formatted as HH:mm, so its values must use that same form.
        Colonna.HeaderText = "Ora"
        Colonna.ReadOnly = True
        Colonna.Width = 40
        Colonna.SortMode = DataGridViewColumnSortMode.NotSortable
        ' Imposto l´allineamento e lo stile delle singole celle nella cella di intestazione
        Colonna.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Colonna.DefaultCellStyle.ForeColor = Color.Black
        Colonna.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Colonna.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
        Griglia.Columns.Insert(0, Colonna)

        ' KolID is the position of the last inserted column. Each pass adds four columns after it,
        ' so day 1 uses positions 1 to 4 and day 7 uses 25 to 28.
        I = 1
        KolID = 0
        Do While I <= 7
            TempColTitolo = FormatDateTime(DateAdd(DateInterval.Day, I - 1, DateValue(Me.Dal.Text)), DateFormat.LongDate)

            ' RIGA INTESTAZIONE PER LE DATE E IL RELATIVO PULSANTE
            ' DEFINISCE LE COLONNE PER LE DATE
            ' colonna relativa al pulsante di inserimento per ogni data
            Dim ColonnaPulsante As DataGridViewButtonColumn = New DataGridViewButtonColumn()
            ' Because UseColumnTextForButtonValue is set, every button cell in the column shows
            ' this same text rather than a cell value.
            ColonnaPulsante.Text = "»"
            ColonnaPulsante.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
            ColonnaPulsante.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
            ColonnaPulsante.DataPropertyName = ""
            ColonnaPulsante.UseColumnTextForButtonValue = True
            ColonnaPulsante.HeaderText = ""
            ColonnaPulsante.Name = ""
            ColonnaPulsante.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ColonnaPulsante.Width = 30
            ColonnaPulsante.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ColonnaPulsante.SortMode = DataGridViewColumnSortMode.NotSortable
            KolID = KolID + 1
            Griglia.Columns.Insert(KolID, ColonnaPulsante)

            ' colonna relativa ai Dati InDataGridView
            ColonnaIndice = New DataGridViewTextBoxColumn()
            ' Position I*4-2. It stays hidden and receives the record's Indice or IndiceIntervento
            ' during the fill.
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaIndice.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            ColonnaIndice.SortMode = DataGridViewColumnSortMode.NotSortable
            ColonnaIndice.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            ColonnaIndice.Visible = False
            KolID = KolID + 1
            Griglia.Columns.Insert(KolID, ColonnaIndice)


            ' colonna relativa alla data
            ' la occupa tutta
            ColonnaTelefono = New DataGridViewTextBoxColumn()
            ' Position I*4-1 is the day's visible column. Its header is the long date without its
            ' last five characters, which removes the year when the long date ends with a space
            ' and a four-digit year.
            ColonnaTelefono.HeaderText = Mid(TempColTitolo, 1, Len(TempColTitolo) - 5)
            ColonnaTelefono.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaTelefono.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            ColonnaTelefono.SortMode = DataGridViewColumnSortMode.NotSortable
            KolID = KolID + 1
            Griglia.Columns.Insert(KolID, ColonnaTelefono)

            ' Position I*4 is hidden and receives the DataCompleta of the record shown in that
            ' row.
            ColonnaData = New DataGridViewTextBoxColumn()
            ColonnaData.HeaderText = "Data"
            ColonnaData.ReadOnly = True
            ColonnaData.Width = 50
            ColonnaData.SortMode = DataGridViewColumnSortMode.NotSortable
            ColonnaData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ColonnaData.DefaultCellStyle.Format = "dd/MM/yyyy HH:mm:ss"
            ColonnaData.Visible = False
            ColonnaData.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            KolID = KolID + 1
            Griglia.Columns.Insert(KolID, ColonnaData)

            I = I + 1
        Loop


        ' This is called only after all 29 columns exist, so it runs against the complete layout.
        Call AggiornaIntervalloGriglia()

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Loads into GrigliaTemp the TabellaAppuntamenti rows for the single date in Dal, filtered by
    ''' calendar type and by the Riferimento text and ordered by DataCompleta. The columns are
    ''' declared by hand at positions 0 to 19 because CaricaAppuntamentiSettimana reads them by
    ''' index: 0 Indice, 1 DataCompleta, 2 Data, 3 Ora, 4 Durata, 10 RagioneSociale, 18
    ''' IndiceIntervento, 19 ZonaDestinazione.
    ''' </summary>
    Public Sub CaricaGrigliaTempGiornaliero()

        Dim StringaSQL As String

        Dim Titolo As DataGridViewTextBoxColumn
        Dim ColonnaTelefonoCasa As DataGridViewTextBoxColumn
        Dim ColonnaTelefonoUfficio As DataGridViewTextBoxColumn
        Dim ColonnaCellularePrivato As DataGridViewTextBoxColumn
        Dim ColonnaCellulareUfficio As DataGridViewTextBoxColumn
        Dim ColonnaCodice As DataGridViewTextBoxColumn
        Dim ColonnaData As DataGridViewTextBoxColumn
        Dim ColonnaDataCompleta As DataGridViewTextBoxColumn
        Dim ColonnaDescrizione As DataGridViewTextBoxColumn
        Dim ColonnaDurata As DataGridViewTextBoxColumn
        Dim ColonnaEmail As DataGridViewTextBoxColumn
        Dim ColonnaTipologia As DataGridViewTextBoxColumn
        Dim ColonnaGruppo As DataGridViewTextBoxColumn
        Dim ColonnaRiferimento As DataGridViewTextBoxColumn
        Dim ColonnaIndice As DataGridViewTextBoxColumn
        Dim ColonnaAnnotazioni As DataGridViewTextBoxColumn
        Dim ColonnaIndiceAnagrafica As DataGridViewTextBoxColumn
        Dim ColonnaRagioneSociale As DataGridViewTextBoxColumn
        Dim ColonnaIndiceIntervento As DataGridViewTextBoxColumn
        Dim ColonnaZonaDestinazione As DataGridViewTextBoxColumn

        ' The binding is dropped before RowCount is set, for the same reason as in
        ' DimensionaGrigliaSettimana; clearing the columns then empties the grid.
        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.RowCount = 1
        GrigliaTemp.CurrentCell = Nothing
        GrigliaTemp.ColumnCount = 0

        GrigliaTemp.Refresh()
        ' With automatic generation off, only the twenty hand-made columns appear and their
        ' positions stay fixed. Each column binds to the result field of the same name through
        ' DataPropertyName.
        GrigliaTemp.AutoGenerateColumns = False


        ' Dal is parsed with DateValue and passed through ConvertiInDataPerDBMySQL before being
        ' placed between quotes in the query text. Al plays no part in this daily load.
        StringaSQL = "Select * From TabellaAppuntamenti Where " + _
        "Data = '" + ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) + "' "

        ' Any TipoCalendario text other than Interventi gets the appointment filter, which also
        ' accepts rows whose Tipo is empty or NULL.
        Select Case TipoCalendario.Text
            Case "Appuntamenti"
                StringaSQL = StringaSQL + " and (Tipo = 'Appuntamento' or Tipo = '' or isnull(Tipo)) "
            Case "Interventi"
                StringaSQL = StringaSQL + " and Tipo = 'Intervento' "
            Case Else
                StringaSQL = StringaSQL + " and (Tipo = 'Appuntamento' or Tipo = '' or isnull(Tipo)) "
        End Select


        ' Riferimento
        StringaSQL = StringaSQL + " and Riferimento = @Riferimento "
        ' DataCompleta order means GrigliaTemp lists records by their full date, and the fill
        ' walks them in that order.
        StringaSQL = StringaSQL + "Order By DataCompleta"

        Try

            Dim Tabella As DataSet = New DataSet
            Dim AdpCon As MySqlDataAdapter = New MySqlDataAdapter(StringaSQL, ConnessioneDB)
            ' Riferimento is passed as a parameter and compared with plain equality. An empty box
            ' therefore selects only rows whose Riferimento is an empty string, not rows where it
            ' is NULL.
            AdpCon.SelectCommand.Parameters.AddWithValue("@Riferimento", Riferimento.Text)

            AdpCon.Fill(Tabella, "TabellaAppuntamenti")

            ' Each column's Name equals its DataPropertyName, so cells can also be reached by
            ' name, although the fill uses positions.
            ColonnaIndice = New DataGridViewTextBoxColumn
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.Name = "Indice"

            ColonnaDataCompleta = New DataGridViewTextBoxColumn
            ColonnaDataCompleta.HeaderText = "DataCompleta"
            ColonnaDataCompleta.DataPropertyName = "DataCompleta"
            ColonnaDataCompleta.Name = "DataCompleta"

            ColonnaData = New DataGridViewTextBoxColumn
            ColonnaData.HeaderText = "Data"
            ColonnaData.DataPropertyName = "Data"
            ColonnaData.Name = "Data"

            Titolo = New DataGridViewTextBoxColumn
            Titolo.HeaderText = "Ora"
            Titolo.DataPropertyName = "Ora"
            Titolo.Name = "Ora"

            ColonnaDurata = New DataGridViewTextBoxColumn
            ColonnaDurata.HeaderText = "Durata"
            ColonnaDurata.DataPropertyName = "Durata"
            ColonnaDurata.Name = "Durata"

            ColonnaTipologia = New DataGridViewTextBoxColumn
            ColonnaTipologia.HeaderText = "Tipologia"
            ColonnaTipologia.DataPropertyName = "Tipologia"
            ColonnaTipologia.Name = "Tipologia"

            ColonnaGruppo = New DataGridViewTextBoxColumn
            ColonnaGruppo.HeaderText = "Gruppo"
            ColonnaGruppo.DataPropertyName = "Gruppo"
            ColonnaGruppo.Name = "Gruppo"

            ColonnaRiferimento = New DataGridViewTextBoxColumn
            ColonnaRiferimento.HeaderText = "Riferimento"
            ColonnaRiferimento.DataPropertyName = "Riferimento"
            ColonnaRiferimento.Name = "Riferimento"

            ColonnaIndiceAnagrafica = New DataGridViewTextBoxColumn
            ColonnaIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.Name = "IndiceAnagrafica"

            ColonnaCodice = New DataGridViewTextBoxColumn
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.DataPropertyName = "Codice"
            ColonnaCodice.Name = "Codice"

            ColonnaRagioneSociale = New DataGridViewTextBoxColumn
            ColonnaRagioneSociale.HeaderText = "RagioneSociale"
            ColonnaRagioneSociale.DataPropertyName = "RagioneSociale"
            ColonnaRagioneSociale.Name = "RagioneSociale"

            ColonnaTelefonoCasa = New DataGridViewTextBoxColumn
            ColonnaTelefonoCasa.HeaderText = "TelefonoCasa"
            ColonnaTelefonoCasa.DataPropertyName = "TelefonoCasa"
            ColonnaTelefonoCasa.Name = "TelefonoCasa"

            ColonnaTelefonoUfficio = New DataGridViewTextBoxColumn
            ColonnaTelefonoUfficio.HeaderText = "TelefonoUfficio"
            ColonnaTelefonoUfficio.DataPropertyName = "TelefonoUfficio"
            ColonnaTelefonoUfficio.Name = "TelefonoUfficio"

            ColonnaCellularePrivato = New DataGridViewTextBoxColumn
            ColonnaCellularePrivato.HeaderText = "CellularePrivato"
            ColonnaCellularePrivato.DataPropertyName = "CellularePrivato"
            ColonnaCellularePrivato.Name = "CellularePrivato"

            ColonnaCellulareUfficio = New DataGridViewTextBoxColumn
            ColonnaCellulareUfficio.HeaderText = "CellulareUfficio"
            ColonnaCellulareUfficio.DataPropertyName = "CellulareUfficio"
            ColonnaCellulareUfficio.Name = "CellulareUfficio"

            ColonnaEmail = New DataGridViewTextBoxColumn
            ColonnaEmail.HeaderText = "Email"
            ColonnaEmail.DataPropertyName = "Email"
            ColonnaEmail.Name = "Email"

            ColonnaDescrizione = New DataGridViewTextBoxColumn
            ColonnaDescrizione.HeaderText = "Descrizione"
            ColonnaDescrizione.DataPropertyName = "Descrizione"
            ColonnaDescrizione.Name = "Descrizione"

            ColonnaAnnotazioni = New DataGridViewTextBoxColumn
            ColonnaAnnotazioni.HeaderText = "Annotazioni"
            ColonnaAnnotazioni.DataPropertyName = "Annotazioni"
            ColonnaAnnotazioni.Name = "Annotazioni"

            ColonnaIndiceIntervento = New DataGridViewTextBoxColumn
            ColonnaIndiceIntervento.HeaderText = "IndiceIntervento"
            ColonnaIndiceIntervento.DataPropertyName = "IndiceIntervento"
            ColonnaIndiceIntervento.Name = "IndiceIntervento"

            ColonnaZonaDestinazione = New DataGridViewTextBoxColumn
            ColonnaZonaDestinazione.HeaderText = "ZonaDestinazione"
            ColonnaZonaDestinazione.DataPropertyName = "ZonaDestinazione"
            ColonnaZonaDestinazione.Name = "ZonaDestinazione"

            ' These positions 0 to 19 are the ones CaricaAppuntamentiSettimana reads, so this
            ' order must not change without updating it.
            GrigliaTemp.Columns.Insert(0, ColonnaIndice)
            GrigliaTemp.Columns.Insert(1, ColonnaDataCompleta)
            GrigliaTemp.Columns.Insert(2, ColonnaData)
            GrigliaTemp.Columns.Insert(3, Titolo)
            GrigliaTemp.Columns.Insert(4, ColonnaDurata)
            GrigliaTemp.Columns.Insert(5, ColonnaTipologia)
            GrigliaTemp.Columns.Insert(6, ColonnaGruppo)
            GrigliaTemp.Columns.Insert(7, ColonnaRiferimento)
            GrigliaTemp.Columns.Insert(8, ColonnaIndiceAnagrafica)
            GrigliaTemp.Columns.Insert(9, ColonnaCodice)
            GrigliaTemp.Columns.Insert(10, ColonnaRagioneSociale)
            GrigliaTemp.Columns.Insert(11, ColonnaTelefonoCasa)
            GrigliaTemp.Columns.Insert(12, ColonnaTelefonoUfficio)
            GrigliaTemp.Columns.Insert(13, ColonnaCellularePrivato)
            GrigliaTemp.Columns.Insert(14, ColonnaCellulareUfficio)
            GrigliaTemp.Columns.Insert(15, ColonnaEmail)
            GrigliaTemp.Columns.Insert(16, ColonnaDescrizione)
            GrigliaTemp.Columns.Insert(17, ColonnaAnnotazioni)
            GrigliaTemp.Columns.Insert(18, ColonnaIndiceIntervento)
            GrigliaTemp.Columns.Insert(19, ColonnaZonaDestinazione)

            ' Binding happens after the columns exist, so the data fills these columns.
            ' DefaultView keeps the query's DataCompleta order.
            GrigliaTemp.DataSource = Tabella.Tables("TabellaAppuntamenti").DefaultView

        Catch ex As Exception

            ' If the query fails, the columns are never added and GrigliaTemp stays empty, so a
            ' later fill finds nothing to place.
            MessageBox.Show(ex.Message)

        Finally

        End Try

        ' This runs whether or not loading succeeded.
        GrigliaTemp.ClearSelection()

    End Sub

    ''' <summary>
    ''' Performs the same load as CaricaGrigliaTempGiornaliero, with the same twenty columns at the
    ''' same positions, but for every date from Dal to Al inclusive. Both boxes must hold parsable
    ''' dates, since Al is read here.
    ''' </summary>
    Public Sub CaricaGrigliaTempSettimanale()

        Dim StringaSQL As String

        Dim Titolo As DataGridViewTextBoxColumn
        Dim ColonnaTelefonoCasa As DataGridViewTextBoxColumn
        Dim ColonnaTelefonoUfficio As DataGridViewTextBoxColumn
        Dim ColonnaCellularePrivato As DataGridViewTextBoxColumn
        Dim ColonnaCellulareUfficio As DataGridViewTextBoxColumn
        Dim ColonnaCodice As DataGridViewTextBoxColumn
        Dim ColonnaData As DataGridViewTextBoxColumn
        Dim ColonnaDataCompleta As DataGridViewTextBoxColumn
        Dim ColonnaDescrizione As DataGridViewTextBoxColumn
        Dim ColonnaDurata As DataGridViewTextBoxColumn
        Dim ColonnaEmail As DataGridViewTextBoxColumn
        Dim ColonnaTipologia As DataGridViewTextBoxColumn
        Dim ColonnaGruppo As DataGridViewTextBoxColumn
        Dim ColonnaRiferimento As DataGridViewTextBoxColumn
        Dim ColonnaIndice As DataGridViewTextBoxColumn
        Dim ColonnaAnnotazioni As DataGridViewTextBoxColumn
        Dim ColonnaIndiceAnagrafica As DataGridViewTextBoxColumn
        Dim ColonnaRagioneSociale As DataGridViewTextBoxColumn
        Dim ColonnaIndiceIntervento As DataGridViewTextBoxColumn
        Dim ColonnaZonaDestinazione As DataGridViewTextBoxColumn

        ' The binding is dropped before RowCount is set, as in the daily load.
        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.RowCount = 1
        GrigliaTemp.CurrentCell = Nothing
        GrigliaTemp.ColumnCount = 0

        GrigliaTemp.Refresh()
        GrigliaTemp.AutoGenerateColumns = False

        ' Both bounds use >= and <=, so records dated Al itself are included. If Al is before Dal,
        ' no row satisfies both conditions.
        StringaSQL = "Select * From TabellaAppuntamenti Where " + _
        "Data >= '" + ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) + "' " + _
        "and Data <= '" + ConvertiInDataPerDBMySQL(DateValue(Al.Text)) + "' "

        ' Keeps the same type filter as the daily load, so both loads select the same kinds of
        ' records.
        Select Case TipoCalendario.Text
            Case "Appuntamenti"
                StringaSQL = StringaSQL + " and (Tipo = 'Appuntamento' or Tipo = '' or isnull(Tipo)) "
            Case "Interventi"
                StringaSQL = StringaSQL + " and Tipo = 'Intervento' "
            Case Else
                StringaSQL = StringaSQL + " and (Tipo = 'Appuntamento' or Tipo = '' or isnull(Tipo)) "
        End Select


        ' Riferimento
        StringaSQL = StringaSQL + " and Riferimento = @Riferimento "
        StringaSQL = StringaSQL + "Order By DataCompleta"

        Try

            Dim Tabella As DataSet = New DataSet
            Dim AdpCon As MySqlDataAdapter = New MySqlDataAdapter(StringaSQL, ConnessioneDB)
            ' Riferimento is bound as a parameter, with the same exact-match behaviour as the
            ' daily load.
            AdpCon.SelectCommand.Parameters.AddWithValue("@Riferimento", Riferimento.Text)

            AdpCon.Fill(Tabella, "TabellaAppuntamenti")

            ColonnaIndice = New DataGridViewTextBoxColumn
            ColonnaIndice.HeaderText = "Indice"
            ColonnaIndice.DataPropertyName = "Indice"
            ColonnaIndice.Name = "Indice"

            ColonnaDataCompleta = New DataGridViewTextBoxColumn
            ColonnaDataCompleta.HeaderText = "DataCompleta"
            ColonnaDataCompleta.DataPropertyName = "DataCompleta"
            ColonnaDataCompleta.Name = "DataCompleta"

            ColonnaData = New DataGridViewTextBoxColumn
            ColonnaData.HeaderText = "Data"
            ColonnaData.DataPropertyName = "Data"
            ColonnaData.Name = "Data"

            Titolo = New DataGridViewTextBoxColumn
            Titolo.HeaderText = "Ora"
            Titolo.DataPropertyName = "Ora"
            Titolo.Name = "Ora"

            ColonnaDurata = New DataGridViewTextBoxColumn
            ColonnaDurata.HeaderText = "Durata"
            ColonnaDurata.DataPropertyName = "Durata"
            ColonnaDurata.Name = "Durata"

            ColonnaTipologia = New DataGridViewTextBoxColumn
            ColonnaTipologia.HeaderText = "Tipologia"
            ColonnaTipologia.DataPropertyName = "Tipologia"
            ColonnaTipologia.Name = "Tipologia"

            ColonnaGruppo = New DataGridViewTextBoxColumn
            ColonnaGruppo.HeaderText = "Gruppo"
            ColonnaGruppo.DataPropertyName = "Gruppo"
            ColonnaGruppo.Name = "Gruppo"

            ColonnaRiferimento = New DataGridViewTextBoxColumn
            ColonnaRiferimento.HeaderText = "Riferimento"
            ColonnaRiferimento.DataPropertyName = "Riferimento"
            ColonnaRiferimento.Name = "Riferimento"

            ColonnaIndiceAnagrafica = New DataGridViewTextBoxColumn
            ColonnaIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
            ColonnaIndiceAnagrafica.Name = "IndiceAnagrafica"

            ColonnaCodice = New DataGridViewTextBoxColumn
            ColonnaCodice.HeaderText = "Codice"
            ColonnaCodice.DataPropertyName = "Codice"
            ColonnaCodice.Name = "Codice"

            ColonnaRagioneSociale = New DataGridViewTextBoxColumn
            ColonnaRagioneSociale.HeaderText = "RagioneSociale"
            ColonnaRagioneSociale.DataPropertyName = "RagioneSociale"
            ColonnaRagioneSociale.Name = "RagioneSociale"

            ColonnaTelefonoCasa = New DataGridViewTextBoxColumn
            ColonnaTelefonoCasa.HeaderText = "TelefonoCasa"
            ColonnaTelefonoCasa.DataPropertyName = "TelefonoCasa"
            ColonnaTelefonoCasa.Name = "TelefonoCasa"

            ColonnaTelefonoUfficio = New DataGridViewTextBoxColumn
            ColonnaTelefonoUfficio.HeaderText = "TelefonoUfficio"
            ColonnaTelefonoUfficio.DataPropertyName = "TelefonoUfficio"
            ColonnaTelefonoUfficio.Name = "TelefonoUfficio"

            ColonnaCellularePrivato = New DataGridViewTextBoxColumn
            ColonnaCellularePrivato.HeaderText = "CellularePrivato"
            ColonnaCellularePrivato.DataPropertyName = "CellularePrivato"
            ColonnaCellularePrivato.Name = "CellularePrivato"

            ColonnaCellulareUfficio = New DataGridViewTextBoxColumn
            ColonnaCellulareUfficio.HeaderText = "CellulareUfficio"
            ColonnaCellulareUfficio.DataPropertyName = "CellulareUfficio"
            ColonnaCellulareUfficio.Name = "CellulareUfficio"

            ColonnaEmail = New DataGridViewTextBoxColumn
            ColonnaEmail.HeaderText = "Email"
            ColonnaEmail.DataPropertyName = "Email"
            ColonnaEmail.Name = "Email"

            ColonnaDescrizione = New DataGridViewTextBoxColumn
            ColonnaDescrizione.HeaderText = "Descrizione"
            ColonnaDescrizione.DataPropertyName = "Descrizione"
            ColonnaDescrizione.Name = "Descrizione"

            ColonnaAnnotazioni = New DataGridViewTextBoxColumn
            ColonnaAnnotazioni.HeaderText = "Annotazioni"
            ColonnaAnnotazioni.DataPropertyName = "Annotazioni"
            ColonnaAnnotazioni.Name = "Annotazioni"

            ColonnaIndiceIntervento = New DataGridViewTextBoxColumn
            ColonnaIndiceIntervento.HeaderText = "IndiceIntervento"
            ColonnaIndiceIntervento.DataPropertyName = "IndiceIntervento"
            ColonnaIndiceIntervento.Name = "IndiceIntervento"

            ColonnaZonaDestinazione = New DataGridViewTextBoxColumn
            ColonnaZonaDestinazione.HeaderText = "ZonaDestinazione"
            ColonnaZonaDestinazione.DataPropertyName = "ZonaDestinazione"
            ColonnaZonaDestinazione.Name = "ZonaDestinazione"


            ' The index order here mirrors the daily load, so the fill reads the same field at
            ' each position whichever load ran.
            GrigliaTemp.Columns.Insert(0, ColonnaIndice)
            GrigliaTemp.Columns.Insert(1, ColonnaDataCompleta)
            GrigliaTemp.Columns.Insert(2, ColonnaData)
            GrigliaTemp.Columns.Insert(3, Titolo)
            GrigliaTemp.Columns.Insert(4, ColonnaDurata)
            GrigliaTemp.Columns.Insert(5, ColonnaTipologia)
            GrigliaTemp.Columns.Insert(6, ColonnaGruppo)
            GrigliaTemp.Columns.Insert(7, ColonnaRiferimento)
            GrigliaTemp.Columns.Insert(8, ColonnaIndiceAnagrafica)
            GrigliaTemp.Columns.Insert(9, ColonnaCodice)
            GrigliaTemp.Columns.Insert(10, ColonnaRagioneSociale)
            GrigliaTemp.Columns.Insert(11, ColonnaTelefonoCasa)
            GrigliaTemp.Columns.Insert(12, ColonnaTelefonoUfficio)
            GrigliaTemp.Columns.Insert(13, ColonnaCellularePrivato)
            GrigliaTemp.Columns.Insert(14, ColonnaCellulareUfficio)
            GrigliaTemp.Columns.Insert(15, ColonnaEmail)
            GrigliaTemp.Columns.Insert(16, ColonnaDescrizione)
            GrigliaTemp.Columns.Insert(17, ColonnaAnnotazioni)
            GrigliaTemp.Columns.Insert(18, ColonnaIndiceIntervento)
            GrigliaTemp.Columns.Insert(19, ColonnaZonaDestinazione)

            ' Binding happens after the hand-made columns exist, so the data lands in them.
            GrigliaTemp.DataSource = Tabella.Tables("TabellaAppuntamenti").DefaultView

        Catch ex As Exception

            ' On failure GrigliaTemp is left with no columns and no rows.
            MessageBox.Show(ex.Message)

        Finally

        End Try

        GrigliaTemp.ClearSelection()


    End Sub

    ''' <summary>
    ''' Places every record held in GrigliaTemp into Griglia. For each of the seven days from Dal,
    ''' GrigliaTemp rows whose Data falls on that day are matched to the Griglia row whose column 0
    ''' text equals the start time in HH:mm. It expects Griglia laid out by
    ''' DimensionaGrigliaSettimana and GrigliaTemp loaded by one of the CaricaGrigliaTemp methods.
    ''' Nothing here clears cells, so values from an earlier fill stay unless the columns have been
    ''' rebuilt.
    ''' </summary>
    Public Sub CaricaAppuntamentiSettimana()

        ' With Resume Next in force, any statement that raises an error is skipped and the next
        ' one runs. Examples are a date DateValue cannot parse, or a duration that would write
        ' past the last Griglia row.
        On Error Resume Next

        Dim Colore As Color

        ' Colore becomes the background of cells whose record is in the selected zone. Any type
        ' other than Interventi uses the appointment colour.
        Select Case Me.TipoCalendario.Text
            Case "Interventi"
                Colore = DichiarazioniGenerali.g_ColoreInterventi
            Case "Appuntamenti"
                Colore = DichiarazioniGenerali.g_ColoreAppuntamenti
            Case Else
                Colore = DichiarazioniGenerali.g_ColoreAppuntamenti
        End Select

        Dim I As Integer
        Dim J As Integer
        Dim Colonne As Integer
        Dim Riga As Integer
        Dim H As Integer

        ' Resets the selection state held in ColReset and ColSelezionate before the grid is
        ' refilled.
        ColReset = ""
        ColSelezionate.Clear()

        ' Colonne is recomputed for each record with a duration. It holds the index of the last
        ' row the record spans, counted from its start row at 0.
        Colonne = 0


        ' cicla per i 7 giorni possibili
        For I = 1 To 7

            ' analizza le righe di griglia temp
            For J = 0 To GrigliaTemp.RowCount - 1

                ' controlla solo le date
                If DateDiff(DateInterval.Day, DateValue(GrigliaTemp.Rows(J).Cells(2).FormattedValue), DateAdd(DateInterval.Day, I - 1, DateValue(Me.Dal.Text))) = 0 Then

                    ' analizza le righe della griglia
                    For H = 0 To Griglia.RowCount - 1

                        If Format(GrigliaTemp.Rows(J).Cells(3).Value, "HH:mm") = Griglia.Rows(H).Cells(0).FormattedValue Then

                            ' A record with an empty Durata goes only into its start row, in the
                            ' Else branch below.
                            If GrigliaTemp.Rows(J).Cells(4).FormattedValue <> "" Then

                                ' Rows spanned equals Durata divided by Intervallo, rounded, minus
                                ' one for the start row. For example, Durata 45 with Intervallo 15
                                ' gives 3 - 1 = 2, so rows H to H+2 are filled, while Durata 20
                                ' gives 1.33, rounded to 1, so only row H is filled. Math.Round
                                ' rounds halves to even: 37.5 / 15 = 2.5 becomes 2, and 7.5 / 15 =
                                ' 0.5 becomes 0. Any Durata up to half an Intervallo therefore
                                ' gives -1, and the loop writes nothing.
                                Colonne = Val(Math.Round(Val(GrigliaTemp.Rows(J).Cells(4).FormattedValue) / Val(Intervallo.Text), 0)) - 1

                                For Riga = 0 To Colonne

                                    If TipoCalendario.Text = "Appuntamenti" Then
                                        ' Hidden column I*4-2 takes Indice for appointments and
                                        ' IndiceIntervento for any other type, on every spanned
                                        ' row.
                                        Griglia.Rows(H + Riga).Cells(I * 4 - 2).Value = GrigliaTemp.Rows(J).Cells(0).FormattedValue
                                    Else
                                        Griglia.Rows(H + Riga).Cells(I * 4 - 2).Value = GrigliaTemp.Rows(J).Cells(18).FormattedValue
                                    End If

                                    ' The first row shows RagioneSociale (GrigliaTemp column 10)
                                    ' and every continuation row shows the ▼ mark.
                                    If Riga = 0 Then
                                        Griglia.Rows(H + Riga).Cells(I * 4 - 1).Value = GrigliaTemp.Rows(J).Cells(10).FormattedValue
                                    Else
                                        Griglia.Rows(H + Riga).Cells(I * 4 - 1).Value = "▼"
                                    End If

                                    ' Hidden column I*4 takes the record's DataCompleta on every
                                    ' spanned row, start row included.
                                    Griglia.Rows(H + Riga).Cells(I * 4).Value = GrigliaTemp.Rows(J).Cells(1).FormattedValue

                                    If Riga > 0 Then

                                        ' Background is Colore when no zone filter is set or the
                                        ' record's ZonaDestinazione (column 19) equals the filter,
                                        ' and LightGray otherwise. The same test is repeated for
                                        ' the start row below.
                                        If ZonaDestinazione.Text = GrigliaTemp.Rows(J).Cells(19).FormattedValue Or ZonaDestinazione.Text = "" Then
                                            Griglia.Item((I * 4) - 1, H + Riga).Style.BackColor = Colore
                                        Else
                                            Griglia.Item((I * 4) - 1, H + Riga).Style.BackColor = Color.LightGray
                                        End If

                                        ' Continuation rows get DimGray text for both known
                                        ' calendar types and Silver for any other TipoCalendario
                                        ' text. The start row keeps whatever text colour it
                                        ' already has.
                                        If TipoCalendario.Text = "Appuntamenti" Then
                                            Griglia.Item((I * 4) - 1, H + Riga).Style.ForeColor = Color.DimGray
                                        ElseIf TipoCalendario.Text = "Interventi" Then
                                            Griglia.Item((I * 4) - 1, H + Riga).Style.ForeColor = Color.DimGray
                                        Else
                                            Griglia.Item((I * 4) - 1, H + Riga).Style.ForeColor = Color.Silver
                                        End If

                                    Else

                                        ' riga 0
                                        If ZonaDestinazione.Text = GrigliaTemp.Rows(J).Cells(19).FormattedValue Or ZonaDestinazione.Text = "" Then
                                            Griglia.Item((I * 4) - 1, H + Riga).Style.BackColor = Colore
                                        Else
                                            Griglia.Item((I * 4) - 1, H + Riga).Style.BackColor = Color.LightGray
                                        End If

                                    End If

                                Next

                            Else

                                ' appuntamento di 15 minuti
                                If TipoCalendario.Text = "Appuntamenti" Then
                                    ' With no Durata, only row H is written, with the same three
                                    ' values and background rule as the start row of a spanned
                                    ' record.
                                    Griglia.Rows(H).Cells((I * 4) - 2).Value = GrigliaTemp.Rows(J).Cells(0).FormattedValue
                                Else
                                    Griglia.Rows(H).Cells((I * 4) - 2).Value = GrigliaTemp.Rows(J).Cells(18).FormattedValue
                                End If

                                Griglia.Rows(H).Cells((I * 4) - 1).Value = GrigliaTemp.Rows(J).Cells(10).FormattedValue
                                Griglia.Rows(H).Cells((I * 4) - 0).Value = GrigliaTemp.Rows(J).Cells(1).FormattedValue

                                If ZonaDestinazione.Text = GrigliaTemp.Rows(J).Cells(19).FormattedValue Or ZonaDestinazione.Text = "" Then
                                    Griglia.Item(((I * 4) - 1), H).Style.BackColor = Colore
                                Else
                                    Griglia.Item(((I * 4) - 1), H).Style.BackColor = Color.LightGray
                                End If

                            End If

                            ' Only the first Griglia row with a matching time is used; the scan
                            ' then moves on to the next GrigliaTemp row.
                            Exit For

                        End If

                    Next

                End If

            Next

        Next

        ' Ends the Resume Next handling for the rest of the procedure.
        On Error GoTo 0

    End Sub

End Class
