' Creates the TabellaRighe table in the MySQL database, but only when the global
' g_TipoAggiornamentoDatabase equals "DaCreare". TabellaRighe builds one long SQL script in the
' shared global g_Comando and runs it in a single call. The script first creates the table with an
' auto-increment Indice primary key, then adds every other column with ALTER TABLE ... ADD COLUMN
' IF NOT EXISTS. The column definitions come from CampoDB, and the script runs over the shared
' connection ConnessioneDBCreazioneDatabase, which the caller must already have opened. Runtime
' errors are suppressed, so a failed creation does not reach the caller.
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns nothing and reports no status. Any failure, such as a closed connection or a
    ''' rejected statement, leaves the table partly or wholly uncreated without telling the caller.
    ''' </summary>
    Public Sub TabellaRighe()

        ' Every runtime error from here on is skipped and execution moves to the next statement.
        ' If ExecuteNonQuery throws, Dispose still runs and the sub ends normally.
        On Error Resume Next

        Dim RegistrazioneDB As New MySql.Data.MySqlClient.MySqlCommand
        Dim NomeTabella As String

        NomeTabella = "TabellaRighe"

        ' For any other value of the global, the sub does nothing and the command object is never
        ' used.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' g_Comando is assigned here, not appended to, so any text left in it by other
            ' procedures is thrown away. CREATE TABLE IF NOT EXISTS lets the script run even when
            ' the table already exists. MEDIUMINT UNSIGNED limits Indice to values from 0 to
            ' 16,777,215.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' Each column adds one ALTER statement ending in a semicolon. CampoDB receives the
            ' column name, a type keyword and a length string, which is empty for types without a
            ' length, and its result becomes the column definition. IF NOT EXISTS adds only the
            ' missing columns, so a rerun leaves existing ones untouched. The order of these
            ' appends sets the column order in a new table.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            ' Type keywords such as LONG, MEMO and LONGBINARY are passed to CampoDB exactly as
            ' written. The SQL type each column gets is whatever CampoDB produces for that
            ' keyword.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoUnitario", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreIva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Totale", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ritenuta", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Articolo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Scarica", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Carica", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Impegna", "DOUBLE", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinaPerCliente", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinaAFornitore", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Evaso", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIvato", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAgente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeProvvigioneAgente", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvvigioneAgente", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Seriale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ModelloX", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Imponibile", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Iva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ivato", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione255", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroLotto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScadenzaLotto", "DATE", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneRTF", "LONGBINARY", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleEvasi", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Enasarco", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoTEXT", "TEXT", "256") & ";"

            ' All the concatenated statements go to the server as one command text, in one round
            ' trip.
            RegistrazioneDB.CommandText = g_Comando
            ' The sub neither opens nor closes this connection, so the caller owns its lifetime.
            ' The connection must already be open before this call.
            RegistrazioneDB.Connection = ConnessioneDBCreazioneDatabase
            RegistrazioneDB.ExecuteNonQuery()

            ' Only the command object is released here. The shared connection stays available for
            ' the procedures that create the other tables.
            RegistrazioneDB.Dispose()

        End If

        ' Error handling goes back to the default before the sub returns.
        On Error GoTo 0

    End Sub

End Class
