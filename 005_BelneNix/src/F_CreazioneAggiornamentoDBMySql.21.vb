' Creates six MySQL tables, one per Sub, and only when the shared mode string
' g_TipoAggiornamentoDatabase equals "DaCreare". Every Sub follows the same path. It overwrites
' the shared string g_Comando with a CREATE TABLE whose only column is an auto-increment Indice
' key. It then appends one ALTER TABLE ... ADD COLUMN IF NOT EXISTS per column, each rendered by
' CampoDB, and sends the whole semicolon-separated batch in one ExecuteNonQuery over
' ConnessioneDBCreazioneDatabase. None of the Subs reads anything another leaves behind, because
' each resets g_Comando first, so they can run in any order. Errors are swallowed by On Error
' Resume Next, so callers get no signal when a table is not created.
Imports MySql.Data.MySqlClient
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form


#Region "Dichiarazioni"
#End Region

    ''' <summary>
    ''' Builds and runs a batch of 14 statements: one CREATE and 13 column additions. When the mode
    ''' is not "DaCreare" the Sub neither touches the database nor changes g_Comando.
    ''' </summary>
    Sub TabellaRigheAutomezziAziendali()
        ' With Resume Next, a failure below moves on to the next statement. Such a failure could
        ' come from CampoDB, a closed connection or SQL the server rejects. Dispose still runs and
        ' the Sub ends normally, so the caller cannot tell whether the table exists afterwards.
        On Error Resume Next
        ' Created before the mode check, so it exists on both paths but is configured, executed
        ' and disposed only inside the branch.
        Dim Comando As MySqlCommand = New MySqlCommand()

        ' Concatenated into every statement without quoting, so a name containing spaces or a
        ' reserved word would make each statement invalid.
        Dim NomeTabella As String = "TabellaRigheAutomezziAziendali"


        ' Exact comparison against the shared mode flag; any other value skips the whole block.
        If DichiarazioniGenerali.g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Assignment rather than append resets g_Comando, so nothing from an earlier Sub's
            ' batch is re-sent. MEDIUMINT UNSIGNED limits Indice to 0 through 16,777,215. IF NOT
            ' EXISTS makes this statement a no-op when the table is already there, leaving the
            ' ALTERs below to add only what is missing.
            DichiarazioniGenerali.g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                "PRIMARY KEY (Indice)) " &
                "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"


            ' Each ALTER adds one column through CampoDB(name, type, size). IF NOT EXISTS lets a
            ' rerun on an existing table skip columns already present instead of failing on a
            ' duplicate. On a new table the columns follow Indice in the order appended here. The
            ' size argument is "256" only with TEXT and empty for the other types.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAutomezzo", "LONG", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoManutenzione", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneManutenzione", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Autofficina", "TEXT", "256") & ";"
            ' Km uses the same LONG type as IndiceAutomezzo, while Imponibile and Litri below use
            ' DOUBLE.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Km", "LONG", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoDiRiferimento", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipologiaAssicurazione", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CompagniaAssicurazione", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroPolizzaAssicurazione", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Imponibile", "DOUBLE", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroIdentificativoBollo", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Litri", "DOUBLE", "") & ";"

            ' The text carries all 14 statements at once, each ended by ";", so the table is
            ' created and extended in a single call. A failure partway through becomes an error
            ' that Resume Next discards.
            Comando.CommandText = DichiarazioniGenerali.g_Comando
            ' The connection is shared by all these Subs. ExecuteNonQuery needs it open, and with
            ' errors swallowed a closed connection silently leaves the table uncreated.
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            ' Reached even after a failed ExecuteNonQuery, because Resume Next continues at this
            ' line.
            Comando.Dispose()

        End If


        ' Turns off the Resume Next handler just before returning. VB error handlers are scoped to
        ' the procedure, so the caller's own handling is unaffected.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The largest batch in the file: 41 statements, one CREATE and 40 column additions. Every
    ''' column is INTEGER except NomeConfigurazione, which is TEXT with size 256.
    ''' </summary>
    Sub TabellaConfigurazioniStampaEtichette()
        On Error Resume Next
        Dim Comando As MySqlCommand = New MySqlCommand()

        Dim NomeTabella As String = "TabellaConfigurazioniStampaEtichette"


        If DichiarazioniGenerali.g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Resets g_Comando exactly as the other Subs do, so the 40 ALTERs below are the only
            ' additions in this batch.
            DichiarazioniGenerali.g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                "PRIMARY KEY (Indice)) " &
                "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' The only text column here; everything appended after it is INTEGER with an empty
            ' size argument.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeConfigurazione", "TEXT", "256") & ";"

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroColonne", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DistanzaTraColonne", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRighe", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DistanzaTraRighe", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MargineSuperiore", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MargineSinistro", "INTEGER", "") & ";"

            ' The Barcode group has six columns (X, Y, L, H, D, C prefixes). The CodiceArticolo,
            ' DescrizioneArticolo, DescrizioneLibera and Prezzo groups below each have four (X, Y,
            ' D, C). Adding a field to one group means appending its own ALTER line in the place
            ' where it should appear.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("XBarcode", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("YBarcode", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LBarcode", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("HBarcode", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DBarcode", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CBarcode", "INTEGER", "") & ";"

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("XCodiceArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("YCodiceArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DCodiceArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CCodiceArticolo", "INTEGER", "") & ";"

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("XDescrizioneArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("YDescrizioneArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DDescrizioneArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CDescrizioneArticolo", "INTEGER", "") & ";"

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("XDescrizioneLibera", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("YDescrizioneLibera", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DDescrizioneLibera", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CDescrizioneLibera", "INTEGER", "") & ";"

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("XPrezzo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("YPrezzo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DPrezzo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CPrezzo", "INTEGER", "") & ";"

            ' Six Visualizza columns counting VisualizzaPrezzo below, then five G columns. That
            ' brings the total to 1 + 6 + 6 + 4 × 4 + 6 + 5 = 40 ALTERs.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaBarcode", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaBarcodeNumerico", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaCodiceArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaDescrizioneArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaDescrizioneLibera", "INTEGER", "") & ";"

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaPrezzo", "INTEGER", "") & ";"

            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GBarcodeNumerico", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GCodiceArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GDescrizioneArticolo", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GDescrizioneLibera", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GPrezzo", "INTEGER", "") & ";"

            ' Sends all 41 statements as one command. MySQL commits each DDL statement on its own,
            ' so statements that ran before a failing one stay applied even though the error is
            ' swallowed.
            Comando.CommandText = DichiarazioniGenerali.g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If


        ' Clears the handler before the Sub returns, as in the other table Subs.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Five statements: one CREATE and three columns, of which TestoLavagna is passed to CampoDB as
    ''' MEMO with no size.
    ''' </summary>
    Sub TabellaLavagna()
        On Error Resume Next
        Dim Comando As MySqlCommand = New MySqlCommand()

        Dim NomeTabella As String = "TabellaLavagna"


        ' Same mode gate as the other Subs; with any other mode the table is neither created nor
        ' extended here.
        If DichiarazioniGenerali.g_TipoAggiornamentoDatabase = "DaCreare" Then
            DichiarazioniGenerali.g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                "PRIMARY KEY (Indice)) " &
                "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' DataUltimaModifica is DATE; no value is written here, since the Sub only defines the
            ' column.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataUltimaModifica", "DATE", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TestoLavagna", "MEMO", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Utente", "TEXT", "256") & ";"


            ' Executes the four-statement batch in one call on the shared creation connection.
            Comando.CommandText = DichiarazioniGenerali.g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()


        End If


        ' Clears the Resume Next handler before returning.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Five statements: one CREATE and four columns. IndiceAgente is LONG, CodiceAgente and
    ''' GruppoProvvigione are TEXT with size 256, and PercentualeProvvigione is DOUBLE.
    ''' </summary>
    Sub TabellaGruppiProvvigioniAgenti()
        On Error Resume Next
        Dim Comando As MySqlCommand = New MySqlCommand()

        Dim NomeTabella As String = "TabellaGruppiProvvigioniAgenti"


        If DichiarazioniGenerali.g_TipoAggiornamentoDatabase = "DaCreare" Then
            DichiarazioniGenerali.g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                "PRIMARY KEY (Indice)) " &
                "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Appended after the CREATE with no separator other than the ";" that ends each
            ' statement, as in every Sub of this file.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAgente", "LONG", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAgente", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GruppoProvvigione", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeProvvigione", "DOUBLE", "") & ";"

            ' One ExecuteNonQuery for all five statements; any error is discarded by the handler
            ' set at the top.
            Comando.CommandText = DichiarazioniGenerali.g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()


        End If


        ' Clears the handler before returning.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Five statements: one CREATE and four columns. Corpo is passed as MEMO and InserisciTotale as
    ''' INTEGER.
    ''' </summary>
    Sub TabellaModelliSollecitoPagamento()
        On Error Resume Next
        Dim Comando As MySqlCommand = New MySqlCommand()

        Dim NomeTabella As String = "TabellaModelliSollecitoPagamento"


        If DichiarazioniGenerali.g_TipoAggiornamentoDatabase = "DaCreare" Then
            DichiarazioniGenerali.g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                "PRIMARY KEY (Indice)) " &
                "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Nome and CodiceBancaAssociata use TEXT with size 256, the same as every TEXT column
            ' in this file.
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Corpo", "MEMO", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InserisciTotale", "INTEGER", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceBancaAssociata", "TEXT", "256") & ";"

            ' Sends the five-statement batch over the shared connection in one call.
            Comando.CommandText = DichiarazioniGenerali.g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()


        End If


        ' Clears the handler before returning.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' The smallest batch in the file: three statements, one CREATE plus IndiceScadenza as LONG and
    ''' DataInvio as DATE.
    ''' </summary>
    Sub TabellaSollecitiPagamenti()
        On Error Resume Next
        Dim Comando As MySqlCommand = New MySqlCommand()

        Dim NomeTabella As String = "TabellaSollecitiPagamenti"


        If DichiarazioniGenerali.g_TipoAggiornamentoDatabase = "DaCreare" Then
            DichiarazioniGenerali.g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " " &
                "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                "PRIMARY KEY (Indice)) " &
                "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' IndiceScadenza uses LONG, the same type as the other Indice... reference columns in
            ' this file (IndiceAutomezzo, IndiceAgente).
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceScadenza", "LONG", "") & ";"
            DichiarazioniGenerali.g_Comando = DichiarazioniGenerali.g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInvio", "DATE", "") & ";"

            ' Executes the three statements together; with Resume Next, a rejected statement
            ' leaves no trace beyond the table's final shape.
            Comando.CommandText = DichiarazioniGenerali.g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()


        End If


        ' Clears the handler before returning.
        On Error GoTo 0
    End Sub


End Class
