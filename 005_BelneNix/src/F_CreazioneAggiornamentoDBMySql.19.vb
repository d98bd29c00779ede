' Creates six MySQL tables, one per public procedure, for supplier article links, extra PA
' document data, PA invoice codes, mobile device users, article transfers and transfer rows. Each
' procedure builds its script only when the shared g_TipoAggiornamentoDatabase equals "DaCreare".
' The script is a semicolon-separated batch written into the shared g_Comando and run with one
' ExecuteNonQuery on ConnessioneDBCreazioneDatabase, which must already be open. Column
' definitions come from CampoDB, given a column name, a type keyword and a length that is empty
' for non-text types. Errors are swallowed, so a failed step leaves no trace for the caller.
Imports MySql.Data.MySqlClient
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and runs a 12-statement script: one CREATE for a table holding only its key, then 11
    ''' ALTERs that add the columns one at a time, so a table created earlier with fewer columns
    ''' gains the missing ones.
    ''' </summary>
    Public Sub TabellaFornitori()

        ' From here on, any runtime error, including the server rejecting the batch in
        ' ExecuteNonQuery, is ignored and the next line runs. The caller gets no exception and no
        ' flag.
        On Error Resume Next
        Dim CmdCreazioneAggiornamentoDatabase As New MySqlCommand
        ' The table name is concatenated into every statement, so changing it here renames the
        ' table throughout the script.
        Dim NomeTabella As String = "TabellaFornitoriArticoli"

        ' Any other value of the shared flag makes this procedure do nothing.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Plain assignment, not append, resets the shared g_Comando and drops whatever an
            ' earlier procedure left in it. The table starts with only the auto-increment Indice
            ' key, and MEDIUMINT UNSIGNED caps that key at 16,777,215.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' CampoDB turns the name, type keyword and length into the column definition, and an
            ' empty length is passed for non-text types. IF NOT EXISTS stops a rerun from adding a
            ' column that is already there.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloAssociato", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloAssociato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceFornitore", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFornitore", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Fornitore", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloFornitore", "TEXT", "256") & ";"
            ' The price and both discounts are DOUBLE, while ScontoFornitoreTEXT below stores a
            ' discount as text.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoFornitore", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Fornitore", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Fornitore", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloAssociatoOK", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoFornitoreTEXT", "TEXT", "256") & ";"

            ' The whole batch goes to the server as one command text. The CREATE must stay first
            ' so that the ALTERs find the table.
            CmdCreazioneAggiornamentoDatabase.CommandText = g_Comando
            CmdCreazioneAggiornamentoDatabase.Connection = ConnessioneDBCreazioneDatabase
            CmdCreazioneAggiornamentoDatabase.ExecuteNonQuery()

            ' Only the command is disposed. ConnessioneDBCreazioneDatabase stays open for the next
            ' procedure.
            CmdCreazioneAggiornamentoDatabase.Dispose()

        End If

        ' Restores normal error raising for the rest of the procedure.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Uses the same pattern with 8 statements: the key-only table plus 7 columns.
    ''' </summary>
    Public Sub TabellaAssociataDatiAggiuntiviPA()

        On Error Resume Next
        Dim CmdCreazioneAggiornamentoDatabase As New MySqlCommand
        Dim NomeTabella As String = "TabellaAssociataDatiAggiuntiviPA"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
            ' NumeroLinea is INTEGER, but Qta is stored as text, so quantities in this table are
            ' not numeric in the database.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLinea", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Articolo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumentoPA", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneDocumentoCollegamento", "TEXT", "256") & ";"


            CmdCreazioneAggiornamentoDatabase.CommandText = g_Comando
            CmdCreazioneAggiornamentoDatabase.Connection = ConnessioneDBCreazioneDatabase
            CmdCreazioneAggiornamentoDatabase.ExecuteNonQuery()

            CmdCreazioneAggiornamentoDatabase.Dispose()

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Uses the same pattern with 6 statements: the key-only table plus 5 columns.
    ''' </summary>
    Public Sub TabellaCodiciFatturaPA()

        On Error Resume Next
        Dim CmdCreazioneAggiornamentoDatabase As New MySqlCommand
        Dim NomeTabella As String = "TabellaCodiciFatturaPA"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' The pair IndiceArticoloAssociato and CodiceArticoloAssociato, plus
            ' IndiceArticoloAssociatoOK, repeats the layout of TabellaFornitoriArticoli.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloAssociato", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloAssociato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFatturaPA", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreCodiceFatturaPA", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloAssociatoOK", "LONG", "") & ";"

            CmdCreazioneAggiornamentoDatabase.CommandText = g_Comando
            CmdCreazioneAggiornamentoDatabase.Connection = ConnessioneDBCreazioneDatabase
            CmdCreazioneAggiornamentoDatabase.ExecuteNonQuery()

            CmdCreazioneAggiornamentoDatabase.Dispose()

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Uses the same pattern with 18 statements: the key-only table plus 17 columns, most of them
    ''' INTEGER and the rest text.
    ''' </summary>
    Public Sub TabellaUtentiDispositiviMobili()

        On Error Resume Next
        Dim CmdCreazioneAggiornamentoDatabase As New MySqlCommand
        Dim NomeTabella As String = "TabellaUtentiDispositiviMobili"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Utente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordUtente", "TEXT", "256") & ";"
            ' These columns are INTEGER, so code that reads them gets numbers, not booleans.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AmministratoreCloud", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudAnagrafiche", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudArticoli", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudScadenzario", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudScadenzarioSoloConsultazione", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudInterventi", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudInterventiSoloConsultazione", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudInterventiIncaricato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudFatturazioneElettronica", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TokenNotifiche", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoVisualizzazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudDocumenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PermessiCloudDocumentiSoloConsultazione", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"

        End If

        CmdCreazioneAggiornamentoDatabase.CommandText = g_Comando
        CmdCreazioneAggiornamentoDatabase.Connection = ConnessioneDBCreazioneDatabase
        CmdCreazioneAggiornamentoDatabase.ExecuteNonQuery()

        CmdCreazioneAggiornamentoDatabase.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Uses the same pattern with 9 statements: the key-only table plus 8 columns, two of them
    ''' DATE.
    ''' </summary>
    Public Sub TabellaSpostamentoArticoli()

        On Error Resume Next
        Dim CmdCreazioneAggiornamentoDatabase As New MySqlCommand
        Dim NomeTabella As String = "TabellaSpostamentoArticoli"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceSpostamentoArticoli", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoSpostamentoArticoli", "TEXT", "256") & ";"
            ' NumeroSpostamentoArticoli is numeric (LONG), while CodiceSpostamentoArticoli and
            ' TipoSpostamentoArticoli are text.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroSpostamentoArticoli", "LONG", "") & ";"
            ' Dates use the DATE keyword with an empty length, like the other non-text types.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataSpostamentoArticoli", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimentoSpostamentoArticoli", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzinoPartenza", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzinoArrivo", "TEXT", "256") & ";"

            CmdCreazioneAggiornamentoDatabase.CommandText = g_Comando
            CmdCreazioneAggiornamentoDatabase.Connection = ConnessioneDBCreazioneDatabase
            CmdCreazioneAggiornamentoDatabase.ExecuteNonQuery()

            CmdCreazioneAggiornamentoDatabase.Dispose()

        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Uses the same pattern with 13 statements: the key-only table plus 12 columns. Several of
    ''' these columns repeat the columns of TabellaSpostamentoArticoli by name.
    ''' </summary>
    Public Sub TabellaRigheSpostamentoArticoli()

        On Error Resume Next
        Dim CmdCreazioneAggiornamentoDatabase As New MySqlCommand
        Dim NomeTabella As String = "TabellaRigheSpostamentoArticoli"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' IndiceSpostamentoArticoli sits next to header fields that are copied onto each row.
            ' No foreign key is declared, so the link to the header row exists only in the code
            ' that fills these columns.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceSpostamentoArticoli", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceSpostamentoArticoli", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoSpostamentoArticoli", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroSpostamentoArticoli", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataSpostamentoArticoli", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimentoSpostamentoArticoli", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            ' Descrizione is the only column in this file typed MEMO. Like the other non-text
            ' types, it has an empty length.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & ";"
            ' Qta is DOUBLE here, unlike the text Qta in TabellaAssociataDatiAggiuntiviPA.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"
            ' Each row repeats the departure and arrival warehouse codes also stored on the header
            ' table.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzinoPartenza", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzinoArrivo", "TEXT", "256") & ";"

            CmdCreazioneAggiornamentoDatabase.CommandText = g_Comando
            CmdCreazioneAggiornamentoDatabase.Connection = ConnessioneDBCreazioneDatabase
            CmdCreazioneAggiornamentoDatabase.ExecuteNonQuery()

            CmdCreazioneAggiornamentoDatabase.Dispose()

        End If

        On Error GoTo 0

    End Sub

End Class
