' Makes sure three data tables exist on the MySQL data connection and have every column the
' program expects, adding only what is missing. Each routine follows the same path. It rebuilds
' the shared g_Comando string, starting with CREATE TABLE IF NOT EXISTS. It then appends one ALTER
' TABLE ... ADD COLUMN IF NOT EXISTS per field, using the definition text that CampoDB returns for
' a name, a type and a size. Finally it sends the whole string as one batch in a single
' MySqlCommand. Because every statement is conditional, the routines can run against a new or an
' existing database, and they need ConnessioneDBMySql_Dati to be open already.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Drawing.Drawing2D

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the configuration table. It holds serial settings (port, baud rate, parity, data and
    ''' stop bits) and TCP/IP settings, ten CodiceIva and ten RepartoPLU slots, and two
    ''' courtesy-message lines.
    ''' </summary>
    Sub TabellaConfigurazioniMF()
        ' Any runtime error, including a failed ExecuteNonQuery or a closed connection, is skipped
        ' and execution moves on to the next line. Dispose still runs, and the caller is never
        ' told whether the schema was applied.
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        ' The same name is used in the CREATE statement and in every ALTER statement, so changing
        ' it here renames the whole target consistently.
        NomeTabella = "TabellaConfigurazioniMF"

        ' This assignment uses = and not &, so any text left in the shared g_Comando by an earlier
        ' routine is discarded. The CREATE must come first in the batch, because the ALTER
        ' statements that follow need the table to exist. Indice is an unsigned MEDIUMINT
        ' auto-increment key, which caps the table at 16,777,215 as its highest key value.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' IF NOT EXISTS makes each column addition a no-op when the column is already there.
        ' Rerunning on an existing table therefore only adds fields that have been appended to
        ' this list since. The empty third argument is passed for types that take no length, while
        ' TEXT columns pass "256".
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AperturaAutomaticaCassetto", "INTEGER", "") & ";"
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
        ' New fields go at the end of the list. Because each line is independent and conditional,
        ' their order does not affect existing tables.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProponiImportoRicevuto", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiComunicazione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PortaTCPIP", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IP", "TEXT", "256") & ";"


        ' The whole semicolon-separated batch is sent in one command rather than one round trip
        ' per statement.
        Comando.CommandText = g_Comando
        ' The command borrows the shared data connection and does not open or close it, so its
        ' state is the caller's responsibility.
        Comando.Connection = ConnessioneDBMySql_Dati
        ' ExecuteNonQuery returns an affected-row count, which is ignored here because DDL
        ' statements report nothing useful.
        Comando.ExecuteNonQuery()
        ' Dispose releases the command only. The shared connection stays open for later routines.
        Comando.Dispose()

        ' Turns off the resume-next handler before returning, so it does not outlive this routine.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds the bill-of-materials table. Each row links a composite article (index, code,
    ''' description) to one component article with its unit, quantity, price, sort order and price
    ''' list. The same create-then-alter batch pattern is used as above.
    ''' </summary>
    Sub TabellaDistintaBase()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaDistintaBase"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' The Indice... columns hold numeric references and the Codice.../Descrizione... columns
        ' hold text copies. Both kinds are stored side by side in each row.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloComposto", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloComposto", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticoloComposto", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticolo", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticolo", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticolo", "MEMO", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UMArticolo", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QuantitaArticolo", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoArticolo", "DOUBLE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
        ' A flag column stored as INTEGER, like AperturaAutomaticaCassetto and
        ' ProponiImportoRicevuto in the configuration table.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NascondiCodiceEDescrizioneKIT", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Listino", "TEXT", "256") & ";"

        ' Same single-batch execution as the configuration table. Errors are swallowed by the
        ' handler set at the top of this routine.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Builds the production-sheet table. Each row carries the sheet's code, type, number, dates
    ''' and state, the article and quantity to produce, a warehouse code, and lot number and expiry.
    ''' It uses the same create-then-alter batch.
    ''' </summary>
    Sub TabellaSchedaProduzione()
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaSchedaProduzione"

        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceSchedaProduzione", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoSchedaProduzione", "TEXT", "256") & ";"
        ' Dates use three column types here: DATE for the sheet, reference and lot-expiry dates,
        ' and DATETIME for DataEOraProduzione, which also keeps the time of day.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroSchedaProduzione", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataSchedaProduzione", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataRiferimento", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceArticoloDaProdurre", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceArticoloDaProdurre", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticoloDaProdurre", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QuantitaArticoloDaProdurre", "DOUBLE", "") & ";"
        ' The state is kept as a plain INTEGER, and no meaning of its values is defined in this
        ' schema.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoSchedaProduzione", "INTEGER", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataEOraProduzione", "DATETIME", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLotto", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaLotto", "DATE", "") & ";"


        ' Sends the production-sheet batch over the same shared connection as the other two
        ' routines.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Restores default error handling, so errors after this routine returns are raised
        ' normally again.
        On Error GoTo 0
    End Sub


End Class
