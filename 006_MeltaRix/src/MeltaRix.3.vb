' Imports MySQL and OleDb clients for a form that copies an archive into two MySQL databases,
' "dati" and "file"; the source is MS Access, SQL Server or a cloud SQL Server, chosen by the text
' of TipoDatabase. CaricaElencoTabelleDB reads the source schema and fills two grids with the
' tables to copy, and ImportaDati later walks those grids row by row.
' TrovaTotaleMagazziniInArchivio and TrovaRecordTotaliArchivio count warehouses and records from
' the same source and grids. The source connection ConnessioneDBOrigine is a shared field: each
' method sets its connection string, opens it and closes it. ImportaDati keeps it open for the
' whole import, so the counting methods must not run while an import is in progress, because
' opening an already open OleDbConnection throws.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Partial Public Class MeltaRix
    Inherits Form

    'Dati connessione al server SQL principale

    'Connessioni ai database


    Public Function TrovaTotaleMagazziniInArchivio() As Integer

        ' Counts the rows of TabellaMagazzini in the source archive and returns that number, or 0
        ' when the reader has no row.
        Dim CommandoMagazzini As New OleDbCommand
        Dim StringaLetturaMagazzini As String
        Dim LetturaCommandoMagazzini As OleDbDataReader

        Dim TotaleMagazziniInArchivio As Integer = 0

        ' The connection string follows the text of TipoDatabase; if the text matches none of the
        ' three cases, the string set by the previous call is reused.
        Select Case TipoDatabase.Text
            Case "MS Access"
                ConnessioneDBOrigine.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio

            Case "in Cloud"
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;" + _
                "Data Source=" + IPServerPrincipaleSQL + ";" + _
                "Initial Catalog=" + g_NomeDataBaseinCloud + ";" + _
                "User Id=" + UserServerSQL + ";" + _
                "Password=" + PasswordServerSQL + ";Connection Timeout=90;"

            Case "SQL Server"
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;" + _
                "Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";" + _
                "Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";" + _
                "User Id=" + UtenteSQLLocale.Text + ";" + _
                "Password=" + PasswordSQLLocale.Text + ";"

        End Select

        'Apro il database origine
        ConnessioneDBOrigine.Open()

        ' COUNT(*) without GROUP BY always returns exactly one row, so the HasRows branch is taken
        ' even for an empty table, and the result is then 0.
        StringaLetturaMagazzini = "Select COUNT(*) As TotaleMagazzini FROM TabellaMagazzini "
        CommandoMagazzini.CommandText = StringaLetturaMagazzini
        CommandoMagazzini.Connection = ConnessioneDBOrigine
        LetturaCommandoMagazzini = CommandoMagazzini.ExecuteReader

        If LetturaCommandoMagazzini.HasRows = True Then
            LetturaCommandoMagazzini.Read()
            TotaleMagazziniInArchivio = CInt(LetturaCommandoMagazzini("TotaleMagazzini"))
        End If

        ' The reader is closed before the connection so the shared connection is left free for the
        ' next method that opens it.
        LetturaCommandoMagazzini.Close()

        ConnessioneDBOrigine.Close()

        ' Assigning to the function name sets the return value.
        TrovaTotaleMagazziniInArchivio = TotaleMagazziniInArchivio

    End Function

    ''' <summary>
    ''' Adds up a record total for the import: the per-table counts returned by
    ''' ContaRecordTabellaLocale for every row of both grids, plus the article and article-warehouse
    ''' counts when the archive has more than one warehouse.
    ''' </summary>
    Public Function TrovaRecordTotaliArchivio() As Integer

        Dim CommandoLetturaRecord As New OleDbCommand
        Dim StringaCommandoRecord As String
        Dim LetturaCommandoRecord As OleDbDataReader
        Dim LetturaCommandoRecord2 As OleDbDataReader

        Dim TotaleRecord As Integer = 0

        ' Each row, including the realignment row that CaricaElencoTabelleDB appends to the dati
        ' grid, passes its first cell's displayed text to ContaRecordTabellaLocale.
        For i = 0 To GrigliaTabelleDBati.RowCount - 1
            TotaleRecord = TotaleRecord + ContaRecordTabellaLocale(GrigliaTabelleDBati.Rows(i).Cells(0).FormattedValue)
        Next

        For i = 0 To GrigliaTabelleDBFile.RowCount - 1
            TotaleRecord = TotaleRecord + ContaRecordTabellaLocale(GrigliaTabelleDBFile.Rows(i).Cells(0).FormattedValue)
        Next

        ' This condition matches the one in ImportaDati, which runs InserisciGiacenzeMagazzini
        ' only when TotaleMagazziniInDatabaseDaImportare is greater than 1, so the extra counts
        ' below are added only in that case.
        If TotaleMagazziniInDatabaseDaImportare = 1 Then

            'Quando è un solo magazzino è inutile contare gli articoli associati ai magazzini 

        Else

            Select Case TipoDatabase.Text
                Case "MS Access"
                    ConnessioneDBOrigine.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio

                Case "in Cloud"
                    ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;" + _
                    "Data Source=" + IPServerPrincipaleSQL + ";" + _
                    "Initial Catalog=" + g_NomeDataBaseinCloud + ";" + _
                    "User Id=" + UserServerSQL + ";" + _
                    "Password=" + PasswordServerSQL + ";Connection Timeout=90;"

                Case "SQL Server"
                    ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;" + _
                    "Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";" + _
                    "Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";" + _
                    "User Id=" + UtenteSQLLocale.Text + ";" + _
                    "Password=" + PasswordSQLLocale.Text + ";"

            End Select

            'Apro il database origine
            ConnessioneDBOrigine.Open()

            'Leggo la tabella articoli
            StringaCommandoRecord = "Select COUNT(*) As TotaleArticoli FROM TabellaArticoli WHERE Codice <> '' "
            ' Only articles with a non-empty Codice are counted.
            CommandoLetturaRecord.CommandText = StringaCommandoRecord
            CommandoLetturaRecord.Connection = ConnessioneDBOrigine
            LetturaCommandoRecord = CommandoLetturaRecord.ExecuteReader

            If LetturaCommandoRecord.HasRows = True Then
                LetturaCommandoRecord.Read()
                ' The reader value is an Object and is added to the Integer through implicit
                ' conversion.
                TotaleRecord = TotaleRecord + LetturaCommandoRecord("TotaleArticoli")
            End If

            ' The first reader is closed before the same command runs again, so only one reader is
            ' open on the connection at a time.
            LetturaCommandoRecord.Close()

            'Leggo la tabella magazzini
            StringaCommandoRecord = "Select COUNT(*) as Totale FROM TabellaMagazziniAssociataArticoli WHERE CodiceArticoloAssociato <> '' and CodiceMagazzino <> '' "
            CommandoLetturaRecord.CommandText = StringaCommandoRecord
            CommandoLetturaRecord.Connection = ConnessioneDBOrigine
            ' TabellaMagazziniAssociataArticoli is left out of the dati grid by
            ' CaricaElencoTabelleDB, so its rows are counted here instead, but only where both the
            ' article code and the warehouse code are filled.
            LetturaCommandoRecord2 = CommandoLetturaRecord.ExecuteReader

            If LetturaCommandoRecord2.HasRows = True Then
                LetturaCommandoRecord2.Read()
                TotaleRecord = TotaleRecord + LetturaCommandoRecord2("Totale")
            End If

            LetturaCommandoRecord2.Close()

            ConnessioneDBOrigine.Close()

        End If

        TrovaRecordTotaliArchivio = TotaleRecord

    End Function

    ''' <summary>
    ''' Rebuilds both grids from the source schema, each with a text column for the table name and a
    ''' 30-pixel image column for the status icon, then appends the realignment row to the dati
    ''' grid.
    ''' </summary>
    Public Sub CaricaElencoTabelleDB()

        Dim TabellaPerDatiDB As DataTable = Nothing

        'Pulisco le griglie di destinazione
        GrigliaTabelleDBati.DataSource = Nothing
        ' Clearing the data source and dropping all columns removes rows and columns left over
        ' from a previous load before the new columns are inserted.
        GrigliaTabelleDBati.RowCount = 1
        GrigliaTabelleDBati.ColumnCount = 0
        GrigliaTabelleDBati.Refresh()

        GrigliaTabelleDBFile.DataSource = Nothing
        GrigliaTabelleDBFile.RowCount = 1
        GrigliaTabelleDBFile.ColumnCount = 0
        GrigliaTabelleDBFile.Refresh()

        'Inserisco le colonne
        Dim ColumnadatiA As New DataGridViewTextBoxColumn()
        ColumnadatiA.HeaderText = "Tabelle Database"
        ColumnadatiA.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColumnadatiF As New DataGridViewTextBoxColumn()
        ColumnadatiF.HeaderText = "Tabelle Database"
        ColumnadatiF.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColumnIconadatiA As New DataGridViewImageColumn()
        ColumnIconadatiA.HeaderText = ""
        ColumnIconadatiA.Width = 30

        Dim ColumnIconadatiF As New DataGridViewImageColumn()
        ColumnIconadatiF.HeaderText = ""
        ColumnIconadatiF.Width = 30

        ' Column 0 holds the table name and column 1 the icon; ImportaDati reads Cells(0) and
        ' writes status images into Cells(1), so this order must be kept.
        GrigliaTabelleDBati.Columns.Insert(0, ColumnadatiA)
        GrigliaTabelleDBati.Columns.Insert(1, ColumnIconadatiA)

        GrigliaTabelleDBFile.Columns.Insert(0, ColumnadatiF)
        GrigliaTabelleDBFile.Columns.Insert(1, ColumnIconadatiF)

        Select Case TipoDatabase.Text
            Case "MS Access"
                ' Each case uses its own local connection, separate from the shared
                ' ConnessioneDBOrigine, and closes it as soon as the schema table is read.
                Dim ConnessioneDB As New OleDbConnection
                Dim CommandoDB As New OleDbCommand

                ConnessioneDB.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio
                CommandoDB = New OleDbCommand

                'Apro il database 
                ConnessioneDB.Open()

                CommandoDB.Connection = ConnessioneDB

                ' The restriction array is catalog, schema, table name and table type; only the
                ' type is set, to "TABLE", so views and system tables are not returned.
                TabellaPerDatiDB = ConnessioneDB.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                ConnessioneDB.Close()

            Case "in Cloud"
                Dim ConnessioneDB As New OleDbConnection
                Dim CommandoDB As New OleDbCommand

                ConnessioneDB.ConnectionString = "provider=sqloledb;" + _
                "Data Source=" + IPServerPrincipaleSQL + ";" + _
                "Initial Catalog=" + g_NomeDataBaseinCloud + ";" + _
                "User Id=" + UserServerSQL + ";" + _
                "Password=" + PasswordServerSQL + ";Connection Timeout=90;"

                CommandoDB = New OleDbCommand

                'Apro il database 
                ConnessioneDB.Open()

                CommandoDB.Connection = ConnessioneDB

                TabellaPerDatiDB = ConnessioneDB.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                ConnessioneDB.Close()

            Case "SQL Server"
                Dim ConnessioneDB As New OleDbConnection
                Dim CommandoDB As New OleDbCommand

                ConnessioneDB.ConnectionString = "provider=sqloledb;" + _
                "Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";" + _
                "Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";" + _
                "User Id=" + UtenteSQLLocale.Text + ";" + _
                "Password=" + PasswordSQLLocale.Text + ";"

                CommandoDB = New OleDbCommand

                'Apro il database 
                ConnessioneDB.Open()

                CommandoDB.Connection = ConnessioneDB

                TabellaPerDatiDB = ConnessioneDB.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})

                ConnessioneDB.Close()

        End Select

        ' If TabellaPerDatiDB is returned with no rows, both grids stay empty and the realignment
        ' row is not appended either.
        If TabellaPerDatiDB.Rows.Count > 0 Then
            For Each drvTable As Object In TabellaPerDatiDB.Rows
                ' TabellaDaInserire is asked separately for "dati" and "file", so a table can end
                ' up in both grids, in one, or in neither.
                If TabellaDaInserire(drvTable("Table_Name"), "dati") = True Then
                    ' Six tables are kept out of the dati grid even when TabellaDaInserire accepts
                    ' them; TabellaCodiciABarre and TabellaVersione are handled elsewhere in
                    ' ImportaDati, by CaricaDataTableCodiciABarre and ResetTabellaVersione.
                    If drvTable("Table_Name") <> "TabellaVersione" And drvTable("Table_Name") <> "TabellaMagazziniAssociataArticoli" And drvTable("Table_Name") <> "TabellaCodiciABarre" And drvTable("Table_Name") <> "TabellaConfigurazioniImportazioniExcel" And drvTable("Table_Name") <> "TabellaRigheSchedaAssistenzaApp" And drvTable("Table_Name") <> "TabellaLog" Then
                        GrigliaTabelleDBati.Rows.Add(1)
                        ' The row just added is addressed as the last row, RowCount - 1.
                        GrigliaTabelleDBati.Rows(GrigliaTabelleDBati.RowCount - 1).Cells(0).Value = drvTable("Table_Name")
                        ' ImmagineBianca marks a table that has not been copied yet.
                        GrigliaTabelleDBati.Rows(GrigliaTabelleDBati.RowCount - 1).Cells(1).Value = ImmagineBianca.Image
                    End If
                End If
                If TabellaDaInserire(drvTable("Table_Name"), "file") = True Then
                    GrigliaTabelleDBFile.Rows.Add(1)
                    GrigliaTabelleDBFile.Rows(GrigliaTabelleDBFile.RowCount - 1).Cells(0).Value = drvTable("Table_Name")
                    GrigliaTabelleDBFile.Rows(GrigliaTabelleDBFile.RowCount - 1).Cells(1).Value = ImmagineBianca.Image
                End If

            Next

            GrigliaTabelleDBati.Rows.Add(1)
            ' The last row of the dati grid holds NomeFittizioTabellaRiallineamentoDati rather
            ' than a source table; ImportaDati skips it in its copy loop and runs ModificaDati for
            ' it afterwards.
            GrigliaTabelleDBati.Rows(GrigliaTabelleDBati.RowCount - 1).Cells(0).Value = NomeFittizioTabellaRiallineamentoDati
            GrigliaTabelleDBati.Rows(GrigliaTabelleDBati.RowCount - 1).Cells(1).Value = ImmagineBianca.Image

        End If

        GrigliaTabelleDBati.Refresh()
        GrigliaTabelleDBFile.Refresh()
        ' Clearing the selection leaves no row highlighted, so only the status icons and
        ' background colours show progress.
        GrigliaTabelleDBati.ClearSelection()
        GrigliaTabelleDBFile.ClearSelection()

    End Sub

    ''' <summary>
    ''' Empties every table of the MySQL schema picked by Database, "dati" or "file", using
    ''' ConnessioneDBMySql_Dati or ConnessioneDBMySql_File, which the caller must already have
    ''' opened; any other value does nothing.
    ''' </summary>
    Public Sub SvuotaDatabaseMySQL(ByVal Database As String)
        Dim CommandoMySQL As New MySqlCommand
        Dim StringaSelect As String
        Dim ListaTabelle As New List(Of String)
        Dim StringaSvuotaDB As String = ""

        Select Case Database
            Case "dati"
                'Database dati
                'Pulisco il database inserendo la stringa SQL nel comando
                StringaSelect = "SELECT table_name FROM information_schema.tables WHERE table_schema = @schema"

                'Imposto la stringa sul comando e assegno la connessione
                Using Comando = New MySqlCommand(StringaSelect, ConnessioneDBMySql_Dati)

                    ' The schema name is g_NomeDatabase without its last five characters plus "_"
                    ' and the Database argument; for example "azienda_dati" (12 characters)
                    ' becomes "azienda" and then "azienda_dati" again for "dati", or
                    ' "azienda_file" for "file".
                    Comando.Parameters.AddWithValue("@schema", g_NomeDatabase.Substring(0, g_NomeDatabase.Length - 5) + "_" + Database)

                    Using LetturaTabelle = Comando.ExecuteReader

                        While LetturaTabelle.Read
                            'Ottengo una lista delle tabelle presenti nel database
                            ListaTabelle.Add((LetturaTabelle("table_name")).ToString)
                        End While

                    End Using

                End Using

                ' The TRUNCATE statements are joined into one semicolon-separated string so they
                ' run in a single round trip.
                For Each NomeTabella As String In ListaTabelle
                    'Per ogni tabella creo la stringa che contiene il comando di cancellazione
                    StringaSvuotaDB = StringaSvuotaDB + "TRUNCATE TABLE `" + NomeTabella.Replace("`", "``") + "`;"
                Next

                'Cancello tutti i dati nel database partendo dalla stringa composta in precedenza
                If StringaSvuotaDB <> "" Then

                    CommandoMySQL.CommandText = StringaSvuotaDB
                    CommandoMySQL.Connection = ConnessioneDBMySql_Dati
                    ' If the schema has no tables, StringaSvuotaDB stays empty and this execution
                    ' is skipped.
                    CommandoMySQL.ExecuteNonQuery()
                    CommandoMySQL.Dispose()

                End If

            Case "file"
                'Database file
                'Pulisco il database inserendo la stringa SQL nel comando
                StringaSelect = "SELECT table_name FROM information_schema.tables WHERE table_schema = @schema"

                'Imposto la stringa sul comando e assegno la connessione
                Using Comando = New MySqlCommand(StringaSelect, ConnessioneDBMySql_File)

                    ' Same schema naming as the dati branch, with "file" as the suffix.
                    Comando.Parameters.AddWithValue("@schema", g_NomeDatabase.Substring(0, g_NomeDatabase.Length - 5) + "_" + Database)

                    Using LetturaTabelle = Comando.ExecuteReader

                        While LetturaTabelle.Read
                            'Ottengo una lista delle tabelle presenti nel database
                            ListaTabelle.Add((LetturaTabelle("table_name")).ToString)
                        End While

                    End Using

                End Using

                For Each NomeTabella As String In ListaTabelle
                    'Per ogni tabella creo la stringa che contiene il comando di cancellazione
                    StringaSvuotaDB = StringaSvuotaDB + "TRUNCATE TABLE `" + NomeTabella.Replace("`", "``") + "`;"
                Next

                'Cancello tutti i dati nel database partendo dalla stringa composta in precedenza
                If StringaSvuotaDB <> "" Then

                    ' This branch differs from the dati branch only in running on
                    ' ConnessioneDBMySql_File.
                    CommandoMySQL.CommandText = StringaSvuotaDB
                    CommandoMySQL.Connection = ConnessioneDBMySql_File
                    CommandoMySQL.ExecuteNonQuery()
                    CommandoMySQL.Dispose()

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Runs the whole import in two phases, first the dati grid into the MySQL dati database and
    ''' then the file grid into the MySQL file database, updating each row's icon and colour as it
    ''' goes.
    ''' </summary>
    Public Sub ImportaDati()

        Select Case TipoDatabase.Text
            Case "MS Access"
                ConnessioneDBOrigine.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio

            Case "in Cloud"
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;" + _
                "Data Source=" + IPServerPrincipaleSQL + ";" + _
                "Initial Catalog=" + g_NomeDataBaseinCloud + ";" + _
                "User Id=" + UserServerSQL + ";" + _
                "Password=" + PasswordServerSQL + ";Connection Timeout=90;"

            Case "SQL Server"
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;" + _
                "Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";" + _
                "Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";" + _
                "User Id=" + UtenteSQLLocale.Text + ";" + _
                "Password=" + PasswordSQLLocale.Text + ";"

        End Select

        'Apro il database origine e il database dati di destinazione
        ConnessioneDBOrigine.Open()
        ' The dati MySQL connection must be open before ControllaEsistenzaTabelleInDBDestinazione
        ' and SvuotaDatabaseMySQL("dati") run, and it stays open until the dati phase ends.
        ConnessioneDBMySql_Dati.Open()

        ' This call and CaricaDataTableCodiciABarre run after both connections are open and before
        ' the destination is emptied.
        ControllaEsistenzaTabelleInDBDestinazione()

        'Carico gli eventuali codici a barre dei prodotti
        CaricaDataTableCodiciABarre()

        'Database dati

        'Svuoto tutte le tabelle del Database
        SvuotaDatabaseMySQL("dati")

        ' The loop stops at RowCount - 2 so the last row, the realignment row, is not copied as a
        ' table; with 4 tables plus that row, i runs from 0 to 3 and row 4 is handled after the
        ' loop.
        For i = 0 To GrigliaTabelleDBati.RowCount - 2

            'Aggiorno l'icona scaricamento in corso
            GrigliaTabelleDBati.Rows(i).Cells(1).Value = ImmagineCopiaInCorso.Image
            GrigliaTabelleDBati.Refresh()

            ' The table name comes from the displayed text of the first cell.
            CopiaTabellaInMySql_Dati(GrigliaTabelleDBati.Rows(i).Cells(0).FormattedValue)

            'Questa procedura deve eseguire solo se sono presenti più magazzini nel database da importare
            If GrigliaTabelleDBati.Rows(i).Cells(0).FormattedValue = "TabellaArticoli" Then

                ' Warehouse stock is inserted right after TabellaArticoli is copied, and only when
                ' the archive has more than one warehouse.
                If TotaleMagazziniInDatabaseDaImportare > 1 Then
                    InserisciGiacenzeMagazzini()
                End If

            End If

            'Controllo se ci sono stati errori sulla procedura
            If ProceduraConclusaSenzaErrori = False Then
                ' ProceduraConclusaSenzaErrori is read after each table; once it is False, the
                ' remaining tables are not copied and the current row keeps its in-progress icon.
                Exit For
            End If

            'Imposto il simbolo di tabella completata
            GrigliaTabelleDBati.Rows(i).Cells(1).Value = ImmagineSelezione.Image
            ' A copied row gets ImmagineSelezione and the ColoreInfo background; from index 8 on,
            ' the next line scrolls the grid one row per table so the current row stays visible.
            GrigliaTabelleDBati.Rows(i).DefaultCellStyle.BackColor = ColoreInfo.BackColor

            'Scorro la griglia in base all'indice della riga corrente
            If i > 7 Then GrigliaTabelleDBati.FirstDisplayedScrollingRowIndex = GrigliaTabelleDBati.FirstDisplayedScrollingRowIndex + 1

        Next

        'Procedura per il riallineamento delle tabelle 
        GrigliaTabelleDBati.Rows(GrigliaTabelleDBati.RowCount - 1).Cells(1).Value = ImmagineCopiaInCorso.Image
        ' The realignment row then gets the in-progress icon while ModificaDati runs; this step
        ' and ResetTabellaVersione run even when the copy loop stopped early.
        GrigliaTabelleDBati.Refresh()

        ModificaDati()

        GrigliaTabelleDBati.Rows(GrigliaTabelleDBati.RowCount - 1).Cells(1).Value = ImmagineSelezione.Image
        GrigliaTabelleDBati.Rows(GrigliaTabelleDBati.RowCount - 1).DefaultCellStyle.BackColor = ColoreInfo.BackColor

        'Scorro la griglia in base all'indice della riga corrente
        If GrigliaTabelleDBati.RowCount - 1 > 7 Then GrigliaTabelleDBati.FirstDisplayedScrollingRowIndex = GrigliaTabelleDBati.FirstDisplayedScrollingRowIndex + 1

        'Reset della tabella versione
        ResetTabellaVersione()

        ' After this refresh the dati connection is closed; the source connection stays open for
        ' the file phase.
        GrigliaTabelleDBati.Refresh()

        'Chiudo la connessione a MySQL
        ConnessioneDBMySql_Dati.Close()

        'Database file

        'Apro il database File
        ConnessioneDBMySql_File.Open()

        'Svuoto tutte le tabelle del Database
        SvuotaDatabaseMySQL("file")

        ' Unlike the dati loop, this covers every row, because the file grid has no realignment
        ' row.
        For i = 0 To GrigliaTabelleDBFile.RowCount - 1

            'Aggiorno l'icona scaricamento in corso
            GrigliaTabelleDBFile.Rows(i).Cells(1).Value = ImmagineCopiaInCorso.Image
            GrigliaTabelleDBFile.Refresh()

            'Gestione per tabelle Database File
            InserisciDatiInMySql_File(GrigliaTabelleDBFile.Rows(i).Cells(0).FormattedValue)

            'Controllo se ci sono stati errori sulla procedura
            If ProceduraConclusaSenzaErrori = False Then
                Exit For
            End If

            'Imposto il simbolo di tabella completata
            GrigliaTabelleDBFile.Rows(i).Cells(1).Value = ImmagineSelezione.Image
            ' Same completion marking as in the dati loop; here scrolling starts from index 3,
            ' since the file grid shows fewer rows.
            GrigliaTabelleDBFile.Rows(i).DefaultCellStyle.BackColor = ColoreInfo.BackColor

            'Scorro la griglia in base all'indice della riga corrente
            If i > 2 Then GrigliaTabelleDBFile.FirstDisplayedScrollingRowIndex = GrigliaTabelleDBFile.FirstDisplayedScrollingRowIndex + 1

        Next

        ' The source connection, open since the start of the method, is closed only here, after
        ' both phases.
        ConnessioneDBOrigine.Close()

        ConnessioneDBMySql_File.Close()

    End Sub

End Class
