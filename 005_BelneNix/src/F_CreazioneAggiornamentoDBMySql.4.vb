' Each procedure creates one table on ConnessioneDBCreazioneDatabase when
' g_TipoAggiornamentoDatabase equals "DaCreare", and does nothing otherwise. It builds a single
' multi-statement SQL batch in the shared field g_Comando: a CREATE TABLE IF NOT EXISTS with an
' auto-increment Indice primary key, then one ALTER TABLE ... ADD COLUMN IF NOT EXISTS per column,
' with each column definition supplied by CampoDB. The batch is sent in one ExecuteNonQuery call,
' and On Error Resume Next keeps any failure from reaching the caller. Because every statement is
' guarded by IF NOT EXISTS, a repeated run only adds tables or columns that are absent. Each call
' overwrites g_Comando, so afterwards it holds the last batch built.
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Creazione Database MySql"

#Region "Tabelle"


    ''' <summary>
    ''' Creates TabellaVersione with Indice plus a single text column, Versione, so the batch holds
    ''' exactly two statements: one CREATE and one ALTER.
    ''' </summary>
    Sub TabellaVersione()

        ' From here any runtime error, including one raised by ExecuteNonQuery, is skipped and
        ' execution resumes at the next line, so Dispose still runs after a failed batch.
        On Error Resume Next

        ' One command object per procedure; it is bound to the connection and given the batch only
        ' inside the "DaCreare" branch.
        Dim RS_AppoggioDB As New MySql.Data.MySqlClient.MySqlCommand

        Dim NomeTabella As String = "TabellaVersione"

        ' The comparison is an exact string match, so any other value of the shared mode flag
        ' leaves the database untouched.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Plain assignment, not concatenation, discards whatever batch an earlier procedure
            ' left in g_Comando; changing it to & would resend the previous table's statements.
            ' Indice is MEDIUMINT UNSIGNED, so its auto-increment range stops at 16777215.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' CampoDB receives the column name, the SQL type and a length argument and returns the
            ' text placed after ADD COLUMN IF NOT EXISTS; text columns pass "256".
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Versione", "TEXT", "256") & ";"
            RS_AppoggioDB.CommandText = g_Comando
            RS_AppoggioDB.Connection = ConnessioneDBCreazioneDatabase
            ' All statements travel in one round trip; the connection must already be open, since
            ' nothing here opens it.
            RS_AppoggioDB.ExecuteNonQuery()
            ' Releases the command whether or not the batch succeeded, because Resume Next
            ' continues past a failed ExecuteNonQuery.
            RS_AppoggioDB.Dispose()
        End If

        ' Restores normal error handling so exceptions after this procedure are raised again.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Creates TabellaUtenti: user name and password as text, an Attivo flag and one INTEGER column
    ''' per permission area, giving a batch of one CREATE plus 29 ALTER statements.
    ''' </summary>
    Sub TabellaUtenti()

        On Error Resume Next

        Dim RS_AppoggioDB As New MySql.Data.MySqlClient.MySqlCommand

        Dim NomeTabella As String = "TabellaUtenti"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Every table in this region gets the same Indice key, engine and latin1 character
            ' set, so joins and comparisons between them use one collation.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeUtente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordUtente", "TEXT", "256") & ";"
            ' Numeric columns pass an empty length argument to CampoDB, unlike the text columns,
            ' which pass "256".
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiDocumenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiAnagrafiche", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiScadenzario", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiAnagraficheRicercaAvanzata", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiStatistiche", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiMagazzino", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiTabelle", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiUtility", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiDocumentiRicercaAvanzata", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRegistroELiquidazioneIva", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRiba", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiProvvigioniAgenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRaggruppamentoDocumenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiBanco", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiStampaMultiplaDocumenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiPrimaNota", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiElencoClientiFornitori", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiAnalisi", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiDiarioPresenze", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiGestioneAutomezziAziendali", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiStampaEtichette", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiConsultazioneCommesse", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiRitenuteDAcconto", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiSollecitiPagamenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCalendarioAppuntamenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiInterventi", "INTEGER", "") & ";"
            ' Adding a permission means appending one more ALTER line above this one; the IF NOT
            ' EXISTS guard lets the batch run on a database that already has the earlier columns.
            RS_AppoggioDB.CommandText = g_Comando
            RS_AppoggioDB.Connection = ConnessioneDBCreazioneDatabase
            RS_AppoggioDB.ExecuteNonQuery()
            RS_AppoggioDB.Dispose()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Creates TabellaBanche, holding text columns for the code, bank, branch, IBAN, BIC, account
    ''' and SIA fields plus INTEGER Attiva and Predefinita flags.
    ''' </summary>
    Sub TabellaBanche()

        On Error Resume Next

        Dim RS_AppoggioDB As New MySql.Data.MySqlClient.MySqlCommand

        Dim NomeTabella As String = "TabellaBanche"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Banca", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agenzia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Iban", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Bic", "TEXT", "256") & ";"
            ' Attiva and Predefinita are stored as INTEGER; the shown code places no constraint on
            ' them, such as a single Predefinita row.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinita", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Conto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SIA", "TEXT", "256") & ";"
            RS_AppoggioDB.CommandText = g_Comando
            RS_AppoggioDB.Connection = ConnessioneDBCreazioneDatabase
            RS_AppoggioDB.ExecuteNonQuery()
            RS_AppoggioDB.Dispose()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Creates TabellaIva with a text code, numeric Valore and Detraibilita, print text, notes,
    ''' class and the Attiva and Predefinita flags.
    ''' </summary>
    Sub TabellaIva()

        On Error Resume Next

        Dim RS_AppoggioDB As New MySql.Data.MySqlClient.MySqlCommand

        Dim NomeTabella As String = "TabellaIva"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            ' Valore and Detraibilita are DOUBLE, the only floating-point columns in this region;
            ' whether they hold percentages or fractions is left to the code that reads them.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Valore", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DicituraInStampa", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attiva", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinita", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Detraibilita", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Classe", "TEXT", "256") & ";"
            RS_AppoggioDB.CommandText = g_Comando
            RS_AppoggioDB.Connection = ConnessioneDBCreazioneDatabase
            RS_AppoggioDB.ExecuteNonQuery()
            RS_AppoggioDB.Dispose()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Creates TabellaTipiDiDocumenti, the widest of these tables after TabellaUtenti: one CREATE
    ''' plus 14 ALTER statements covering code, series, group, report, layout, VAT register and
    ''' ordering data.
    ''' </summary>
    Sub TabellaTipiDiDocumenti()

        On Error Resume Next

        Dim RS_AppoggioDB As New MySql.Data.MySqlClient.MySqlCommand

        Dim NomeTabella As String = "TabellaTipiDiDocumenti"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Documento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Serie", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Gruppo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ReportStampa", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinito", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ModelloDocumento", "TEXT", "256") & ";"
            ' Ordinamento and OrdinamentoIngresso are separate INTEGER sort keys; the table itself
            ' imposes no uniqueness on either.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FormatoStampa", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RegistroIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumentoFatturaElettronica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinamentoIngresso", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SezionaleProgressivoFE", "TEXT", "256") & ";"
            ' As in the other procedures, the whole batch goes in one command, so on a fresh
            ' database the CREATE must come first for the ALTER statements after it to find the
            ' table.
            RS_AppoggioDB.CommandText = g_Comando
            RS_AppoggioDB.Connection = ConnessioneDBCreazioneDatabase
            RS_AppoggioDB.ExecuteNonQuery()
            RS_AppoggioDB.Dispose()
        End If

        ' Error handling returns to normal only here, so every statement in the branch above ran
        ' under Resume Next.
        On Error GoTo 0

    End Sub

#End Region

#End Region

End Class
