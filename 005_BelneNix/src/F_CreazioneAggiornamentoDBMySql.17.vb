' Creates or extends three MySQL tables (a configuration table, a bill-of-materials table and a
' production-sheet table) when the shared flag g_TipoAggiornamentoDatabase equals "DaCreare". Each
' method follows the same path: it writes one CREATE TABLE statement into the shared string
' g_Comando, appends one ALTER TABLE per column with the column text produced by CampoDB, and
' sends the whole batch in a single ExecuteNonQuery over ConnessioneDBCreazioneDatabase. That
' connection must already be open before any of these methods is called. Errors are absorbed by On
' Error Resume Next, so callers get no failure signal.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "DichiarazioniFunzioni"

#End Region

#Region "DefinizioneTabelle"
    ''' <summary>
    ''' Builds a batch of 37 statements: one CREATE and 36 ALTERs. The columns hold serial-port
    ''' settings, decimal separators, ten IVA codes, ten PLU departments, two courtesy-message lines
    ''' and TCP/IP connection fields.
    ''' </summary>
    Public Sub TabellaConfigurazioniMF()
        ' From here on, any runtime error moves on to the next line. A failed ExecuteNonQuery
        ' therefore still reaches Dispose, and the exception never reaches the caller.
        On Error Resume Next

        Dim ComandoSQL As New MySqlCommand
        Dim NomeTabella As String = "TabellaConfigurazioniMF"

        ' For any other value of the shared flag, nothing is sent to the server and the method
        ' only allocates the command object.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' This assignment uses = rather than &, so text left in g_Comando by an earlier method
            ' is discarded. The table starts with only the auto-increment key; MEDIUMINT UNSIGNED
            ' caps it at 16,777,215 rows' worth of ids.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' With IF NOT EXISTS the batch can be re-run on an existing table: only columns that
            ' are missing get added. CampoDB receives a name, a type word and a size string, empty
            ' here because INTEGER takes no length.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AperturaAutomaticaCassetto", "INTEGER", "") & ";"
            ' Text columns pass "256" as the size argument. After this line g_Comando reads:
            ' CREATE ... ;ALTER TABLE TabellaConfigurazioniMF ADD COLUMN IF NOT EXISTS <CampoDB
            ' text>;ALTER TABLE ...
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Porta", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BaudRate", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Parita", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataBit", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StopBit", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SlowControl", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SeparatoreDecimaliQuantita", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SeparatoreDecimaliPrezzo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Totalizzatore", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva1", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva2", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva3", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva4", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva5", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva6", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva7", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva8", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva9", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva10", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU1", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU2", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU3", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU4", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU5", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU6", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU7", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU8", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU9", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RepartoPLU10", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga1MessaggioCortesia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga2MessaggioCortesia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProponiImportoRicevuto", "INTEGER", "") & ";"

            ' ADD COLUMN appends at the end of the table, so on a new table the column order
            ' follows the order of these lines. On an older table, these three communication
            ' columns end up after whatever columns already exist.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiComunicazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PortaTCPIP", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IP", "TEXT", "256") & ";"

            ' The string holds many statements separated by semicolons, and the whole batch
            ' travels to the server in one round trip.
            ComandoSQL.CommandText = g_Comando
            ComandoSQL.Connection = ConnessioneDBCreazioneDatabase
            ComandoSQL.ExecuteNonQuery()
            ' Dispose runs even when ExecuteNonQuery raised an error, because of Resume Next.
            ComandoSQL.Dispose()
        End If

        ' Restores default error handling before returning, so the handler does not outlive this
        ' procedure's body.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same pattern as TabellaConfigurazioniMF, with 13 statements. Each row links a composite
    ''' article to one component article, with quantity, price, display order and price list.
    ''' </summary>
    Public Sub TabellaDistintaBase()
        On Error Resume Next

        Dim ComandoSQL As New MySqlCommand
        Dim NomeTabella As String = "TabellaDistintaBase"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The first assignment again overwrites g_Comando, so this batch carries nothing from
            ' the configuration table's batch.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' The composite article is identified three ways: by the numeric index, by its code
            ' and by its description. The LONG type word is passed to CampoDB unchanged.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloComposto", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloComposto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticoloComposto", "TEXT", "256") & ";"

            ' The component article is stored with the same index, code and description triple as
            ' the composite, plus its unit of measure.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticolo", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticolo", "TEXT", "256") & ";"
            ' Here the description uses MEMO with an empty size, unlike the composite's
            ' description, which is TEXT with size 256.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticolo", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UMArticolo", "TEXT", "256") & ";"
            ' Quantity and price are DOUBLE with no size argument.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QuantitaArticolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoArticolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"

            ' Appended after Ordinamento, so on existing tables it follows the earlier columns.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NascondiCodiceEDescrizioneKIT", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Listino", "TEXT", "256") & ";"

            ' Executed as a single batch. An error in any statement is swallowed by the Resume
            ' Next above.
            ComandoSQL.CommandText = g_Comando
            ComandoSQL.Connection = ConnessioneDBCreazioneDatabase
            ComandoSQL.ExecuteNonQuery()
            ComandoSQL.Dispose()
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same pattern, with 16 statements. Each row records a production sheet: its code, type,
    ''' number and date, the article and quantity to produce, a status, a production timestamp, a
    ''' warehouse code and lot data.
    ''' </summary>
    Public Sub TabellaSchedaProduzione()
        On Error Resume Next

        Dim ComandoSQL As New MySqlCommand
        Dim NomeTabella As String = "TabellaSchedaProduzione"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Fresh tables again begin with only the Indice key, and every other column comes from
            ' the ALTERs that follow.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceSchedaProduzione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoSchedaProduzione", "TEXT", "256") & ";"
            ' The sheet number is numeric (LONG), while its code and type are text of size 256.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroSchedaProduzione", "LONG", "") & ";"
            ' DATE and DATETIME columns take no size, so the third argument is empty.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataSchedaProduzione", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimento", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloDaProdurre", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloDaProdurre", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticoloDaProdurre", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QuantitaArticoloDaProdurre", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoSchedaProduzione", "INTEGER", "") & ";"
            ' Unlike the DATE columns above, this one holds a time of day as well.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataEOraProduzione", "DATETIME", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"

            ' The lot number is text and its expiry is a DATE. Both are added last, so on older
            ' tables they follow CodiceMagazzino.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLotto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaLotto", "DATE", "") & ";"

            ' One ExecuteNonQuery sends all sixteen statements. On failure, the command is still
            ' disposed and the method returns normally.
            ComandoSQL.CommandText = g_Comando
            ComandoSQL.Connection = ConnessioneDBCreazioneDatabase
            ComandoSQL.ExecuteNonQuery()
            ComandoSQL.Dispose()
        End If

        On Error GoTo 0
    End Sub

#End Region

End Class
