' Creates three MySQL tables and their columns when the shared mode g_TipoAggiornamentoDatabase
' equals "DaCreare". For any other mode each procedure does nothing. Each procedure overwrites the
' shared string g_Comando with a CREATE TABLE IF NOT EXISTS statement, appends one ALTER TABLE ...
' ADD COLUMN IF NOT EXISTS statement per column (CampoDB supplies the column definition), and
' sends the whole semicolon-separated batch in a single ExecuteNonQuery over
' ConnessioneDBCreazioneDatabase. Because every statement is guarded by IF NOT EXISTS, running a
' procedure again leaves existing tables and columns in place. The procedures share only g_Comando
' and the connection, which must already be open before any of them runs.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds and runs the batch for TabellaMovimentiArticoli: one CREATE plus 38 ALTER statements,
    ''' 39 statements in all, each ALTER adding exactly one column.
    ''' </summary>
    Public Sub TabellaMovimentiArticoli()
        ' With Resume Next, any error is skipped silently and the procedure returns normally,
        ' including a closed connection or a rejected statement. The caller therefore gets no sign
        ' that the table or a column is missing.
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella = "TabellaMovimentiArticoli"
        ' Only the "DaCreare" mode is handled here; any other value of the shared mode falls
        ' through the Select Case, so no command text is built and nothing is sent.
        Select Case g_TipoAggiornamentoDatabase
            Case "DaCreare"
                ' Assignment rather than concatenation discards whatever an earlier procedure left
                ' in g_Comando, so batches of different tables never mix. The table starts with
                ' only the auto-increment key Indice, whose MEDIUMINT UNSIGNED type caps key
                ' values at 16,777,215. The CREATE must stay first in the string because every
                ' following ALTER targets this table.
                g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
                ' Each column gets its own guarded statement, so on an existing table only the
                ' columns it lacks are added. A column that already exists keeps its current
                ' definition even if the type passed here is changed. The third CampoDB argument
                ' is "256" for TEXT columns and empty for the other types.
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCreazione", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataModifica", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PartitaIva", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscale", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoUnitario", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoTotale", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreIva", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Scarica", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Carica", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Impegna", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinaPerCliente", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinaAFornitore", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Evaso", "INTEGER", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimentoMovimentoArticoli", "DATE", "") & ";"

                ' These columns follow the same pattern. Appending a new column at the end of the
                ' batch works for both a fresh table and an existing one, thanks to the IF NOT
                ' EXISTS guard.
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLotto", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaLotto", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleEvasi", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoMovimento", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneDocumento", "TEXT", "256") & ";"

                ' All statements travel in one command text, so the server receives them as a
                ' single multi-statement batch, in the order they were appended.
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBCreazioneDatabase
                ' A failure raised here is swallowed and execution moves straight on to Dispose.
                ' Nothing records which statements of the batch were applied, so a partial schema
                ' goes unnoticed until a later query touches a missing column.
                Comando.ExecuteNonQuery()
                Comando.Dispose()
        End Select
        ' Turns the error handler off before the procedure ends, so Resume Next does not stay in
        ' force past this point.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds and runs the batch for TabellaIvaDelDocumento in the same way: one CREATE and 16
    ''' ALTER statements, 17 statements in all.
    ''' </summary>
    Public Sub TabellaIvaDelDocumento()
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella = "TabellaIvaDelDocumento"
        Select Case g_TipoAggiornamentoDatabase
            Case "DaCreare"
                ' Same key column, engine and default character set as the other tables. Any TEXT
                ' column added afterward takes latin1 with latin1_swedish_ci as the table default,
                ' unless CampoDB sets its own.
                g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
                ' The IndiceDocumento, CodiceDocumento, TipoDocumento, NumeroDocumento,
                ' SerieDocumento and DataDocumento columns are passed the same types and sizes as
                ' in TabellaMovimentiArticoli. If one definition here is changed, the same columns
                ' in the other table keep theirs.
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Valore", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Importo", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Imponibile", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIvato", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimento", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImponibilePerRegistroIva", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImpostaPerRegistroIva", "DOUBLE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsigibilitaIva", "TEXT", "256") & ";"
                ' Execution is the same single call as in the previous procedure. Errors are
                ' swallowed by the Resume Next set at the top of this procedure, which each
                ' procedure has to declare for itself because error handlers do not carry over
                ' between procedures.
                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBCreazioneDatabase
                Comando.ExecuteNonQuery()
                Comando.Dispose()
        End Select
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds and runs the batch for TabellaInventario: one CREATE plus 8 ALTER statements, 9
    ''' statements in all.
    ''' </summary>
    Public Sub TabellaInventario()
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim NomeTabella = "TabellaInventario"
        Select Case g_TipoAggiornamentoDatabase
            Case "DaCreare"
                ' As in the other procedures, this assignment resets g_Comando, so the string sent
                ' below holds only this table's statements.
                g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceInventario", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoInventario", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroInventario", "LONG", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInventario", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimentoInventario", "DATE", "") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoCalcolo", "TEXT", "256") & ";"
                ' The last appended statement ends with a semicolon like the others, so the batch
                ' ends with a terminated statement and nothing is left dangling after it.
                g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"

                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDBCreazioneDatabase
                ' Runs the batch against the same shared creation connection. That connection is
                ' not opened or closed here, so its lifetime belongs to the caller.
                Comando.ExecuteNonQuery()
                Comando.Dispose()
        End Select
        ' Clears the handler at the end of the procedure, as in the two procedures above.
        On Error GoTo 0
    End Sub


End Class
