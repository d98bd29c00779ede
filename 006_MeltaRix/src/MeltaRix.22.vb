' Each routine makes sure one MySQL table exists with the columns the program expects. It builds a
' single batch of SQL in the shared g_Comando field. The batch starts with CREATE TABLE IF NOT
' EXISTS, which defines only the auto-increment Indice key, then adds one ALTER TABLE ... ADD
' COLUMN IF NOT EXISTS for each column, with the definition produced by CampoDB. The batch runs
' once on ConnessioneDBMySql_Dati, which must already be open. Because every statement is guarded
' by IF NOT EXISTS, calling a routine again on an existing database only adds the columns it
' lacks.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

#Region "Dichiarazione Variabili"

#End Region

#Region "CreazioneDatabase"

    ''' <summary>
    ''' Builds the table that links production sheets to articles, with quantities, prices, stock,
    ''' warehouse and lot data. IndiceAssociatoSchedaProduzione holds the owning sheet's index.
    ''' </summary>
    Sub TabellaAssociataSchedaProduzione()

        ' Any error from building or running the batch is swallowed here, for example a closed
        ' connection or a rejected statement. The caller gets no signal that the table may be
        ' incomplete.
        On Error Resume Next

        Dim cmddb As New MySqlCommand
        ' This name is used in every statement below, so renaming the table means changing only
        ' this value.
        Dim nometabella As String = "TabellaAssociataSchedaProduzione"

        ' Indice is MEDIUMINT UNSIGNED, so the auto-increment key runs from 1 up to 16,777,215.
        ' The table uses the latin1 charset, so text columns store latin1 rather than UTF-8.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (" &
            "Indice" & " " &
            "MEDIUMINT" & " " &
            "UNSIGNED" & " " &
            "NOT NULL" & " " &
            "AUTO_INCREMENT," &
            " PRIMARY KEY (" & "Indice" & ")" &
            ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' CampoDB takes a column name, a type keyword and a length ("256" for TEXT, empty
        ' otherwise) and returns the column definition placed after ADD COLUMN IF NOT EXISTS. How
        ' keywords such as LONG, MEMO or INTEGER map to MySQL types is decided inside CampoDB.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoSchedaProduzione", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticolo", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticolo", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticolo", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UMArticolo", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QuantitaArticolo", "DOUBLE", "") & ";"
        ' TotaleQuantitaArticolo is stored beside QuantitaArticolo rather than computed by the
        ' database. Whatever code writes rows must keep the two consistent.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleQuantitaArticolo", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoArticolo", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoAcquistoArticolo", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Giacenza", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotalePrezzoAcquistoArticolo", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIvaArticolo", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLotto", "TEXT", "256") & ";"
        ' The lot expiry is kept twice, as ScadenzaLotto here and ScadenzaLottoOK below, each next
        ' to a matching lot-number column. Both pairs must be added to keep the schema aligned
        ' with the code that reads them.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaLotto", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLottoOK", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaLottoOK", "DATE", "") & ";"
        ' New columns go at the end of the batch as another guarded ALTER. Existing databases then
        ' gain the column the next time this routine runs, and databases that already have it are
        ' left unchanged.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ArticoloNonMovimentaMagazzino", "INTEGER", "") & ";"

        ' The whole batch of semicolon-separated statements is sent in one ExecuteNonQuery. The
        ' connection must therefore accept multiple statements per command.
        cmddb.CommandText = g_Comando
        ' The shared data connection is used as is. This routine neither opens nor closes it, so
        ' it must be open before the call.
        cmddb.Connection = ConnessioneDBMySql_Dati
        cmddb.ExecuteNonQuery()
        ' Because errors resume at the next line, Dispose is still reached when ExecuteNonQuery
        ' fails.
        cmddb.Dispose()

        ' Turns the error handler off again before the routine returns, so error trapping stays
        ' confined to this routine.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the table of alternative delivery destinations for a registry entry. Each row is tied
    ''' to its owner by both IndiceAnagrafica and CodiceAnagrafica.
    ''' </summary>
    Sub TabellaDestinazioniAnagrafica()

        On Error Resume Next

        Dim cmddb As New MySqlCommand
        Dim nometabella As String = "TabellaDestinazioniAnagrafica"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (" &
            "Indice" & " " &
            "MEDIUMINT" & " " &
            "UNSIGNED" & " " &
            "NOT NULL" & " " &
            "AUTO_INCREMENT," &
            " PRIMARY KEY (" & "Indice" & ")" &
            ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
        ' NoteDestinazione uses the MEMO keyword, the only one in this routine meant for longer
        ' free text. Its actual MySQL type comes from CampoDB.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteDestinazione", "MEMO", "") & ";"
        ' Predefinita is an INTEGER flag marking the default destination. Nothing in this schema
        ' prevents several rows from the same owner being flagged.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinita", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDestinazione", "TEXT", "256") & ";"

        cmddb.CommandText = g_Comando
        cmddb.Connection = ConnessioneDBMySql_Dati
        cmddb.ExecuteNonQuery()
        cmddb.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the cash-book table. Each movement has a date, an account, a description, a party and
    ''' a payment method.
    ''' </summary>
    Sub TabellaPrimaNota()

        On Error Resume Next

        Dim cmddb As New MySqlCommand
        Dim nometabella As String = "TabellaPrimaNota"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (" &
            "Indice" & " " &
            "MEDIUMINT" & " " &
            "UNSIGNED" & " " &
            "NOT NULL" & " " &
            "AUTO_INCREMENT," &
            " PRIMARY KEY (" & "Indice" & ")" &
            ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' A movement can point both to a document and to a payment deadline through these two
        ' index columns.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoDocumento", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoScadenza", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Soggetto", "TEXT", "256") & ";"
        ' Income and expense are separate DOUBLE columns rather than one signed amount. A balance
        ' is Entrate minus Uscite summed over the rows.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Entrate", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Uscite", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizionePagamento", "TEXT", "256") & ";"

        cmddb.CommandText = g_Comando
        cmddb.Connection = ConnessioneDBMySql_Dati
        cmddb.ExecuteNonQuery()
        cmddb.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the list of cash-book accounts. Each account has an opening balance and the date that
    ''' balance refers to.
    ''' </summary>
    Sub TabellaContiPrimaNota()

        On Error Resume Next

        Dim cmddb As New MySqlCommand
        Dim nometabella As String = "TabellaContiPrimaNota"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (" &
            "Indice" & " " &
            "MEDIUMINT" & " " &
            "UNSIGNED" & " " &
            "NOT NULL" & " " &
            "AUTO_INCREMENT," &
            " PRIMARY KEY (" & "Indice" & ")" &
            ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
        ' SaldoIniziale and DataSaldo together fix the starting point for an account. For example,
        ' a balance of 100 on a given date plus later Entrate of 50 and Uscite of 20 gives 130.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SaldoIniziale", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataSaldo", "DATE", "") & ";"

        cmddb.CommandText = g_Comando
        cmddb.Connection = ConnessioneDBMySql_Dati
        cmddb.ExecuteNonQuery()
        cmddb.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the table linking a document to the documents it refers to. Each reference stores the
    ''' other document's index, type, number and date.
    ''' </summary>
    Sub TabellaRiferimentiDocumenti()

        On Error Resume Next

        Dim cmddb As New MySqlCommand
        Dim nometabella As String = "TabellaRiferimentiDocumenti"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (" &
            "Indice" & " " &
            "MEDIUMINT" & " " &
            "UNSIGNED" & " " &
            "NOT NULL" & " " &
            "AUTO_INCREMENT," &
            " PRIMARY KEY (" & "Indice" & ")" &
            ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' The first column is the document that carries the reference and the second is the
        ' document being referenced. The other reference fields are copied as text and a date.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumentoAssociato", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumentoRiferimento", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoRiferimento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumentoRiferimento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumentoRiferimento", "DATE", "") & ";"

        cmddb.CommandText = g_Comando
        cmddb.Connection = ConnessioneDBMySql_Dati
        cmddb.ExecuteNonQuery()
        cmddb.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the table of extra data attached to a document: order or agreement code, CUP, CIG,
    ''' and a type, number and date. Each row is tied to its document through IndiceDocumento.
    ''' </summary>
    Sub TabellaDatiAggiuntiviPA()

        On Error Resume Next

        Dim cmddb As New MySqlCommand
        Dim nometabella As String = "TabellaDatiAggiuntiviPA"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (" &
            "Indice" & " " &
            "MEDIUMINT" & " " &
            "UNSIGNED" & " " &
            "NOT NULL" & " " &
            "AUTO_INCREMENT," &
            " PRIMARY KEY (" & "Indice" & ")" &
            ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCommessaConvenzione", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCUP", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCIG", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Numero", "TEXT", "256") & ";"
        ' The column name Data is shared with TabellaPrimaNota. Queries joining the two tables
        ' must qualify it.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"

        cmddb.CommandText = g_Comando
        cmddb.Connection = ConnessioneDBMySql_Dati
        cmddb.ExecuteNonQuery()
        cmddb.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds the table of supplier details for each article: supplier code, the supplier's own
    ''' article code, price and discounts.
    ''' </summary>
    Sub TabellaFornitori()

        On Error Resume Next

        Dim cmddb As New MySqlCommand
        ' The table created is TabellaFornitoriArticoli, not TabellaFornitori. Code querying it
        ' must use this name.
        Dim nometabella As String = "TabellaFornitoriArticoli"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & nometabella & " (" &
            "Indice" & " " &
            "MEDIUMINT" & " " &
            "UNSIGNED" & " " &
            "NOT NULL" & " " &
            "AUTO_INCREMENT," &
            " PRIMARY KEY (" & "Indice" & ")" &
            ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloAssociato", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloAssociato", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceFornitore", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFornitore", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Fornitore", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloFornitore", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoFornitore", "DOUBLE", "") & ";"
        ' Two numeric discount columns are kept, and a textual discount is added below. Any writer
        ' must keep the three in step.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Fornitore", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Fornitore", "DOUBLE", "") & ";"
        ' IndiceArticoloAssociatoOK is a second article index next to IndiceArticoloAssociato. It
        ' follows the same paired-column pattern as the lot fields of the production-sheet table.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloAssociatoOK", "LONG", "") & ";"
        ' ScontoFornitoreTEXT stores the discount as free text of up to 256 characters.
        g_Comando += "ALTER TABLE " & nometabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoFornitoreTEXT", "TEXT", "256") & ";"

        cmddb.CommandText = g_Comando
        cmddb.Connection = ConnessioneDBMySql_Dati
        cmddb.ExecuteNonQuery()
        cmddb.Dispose()

        On Error GoTo 0

    End Sub

#End Region

End Class
