' Creates four MySQL tables on the connection ConnessioneDBMySql_Dati if they are missing, and
' adds any missing columns to them. Each of the four methods follows the same steps. It puts a
' CREATE TABLE IF NOT EXISTS statement and then one ALTER TABLE ... ADD COLUMN IF NOT EXISTS
' statement per column into the shared field g_Comando. It then sends that whole
' semicolon-separated batch through a single MySqlCommand. The methods share g_Comando and the
' connection, but none depends on another, so they can be called in any order and repeated without
' changing existing tables or columns.
Imports MySql.Data.MySqlClient


Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the table of VAT settlement rows. On an empty database, one call leaves it with
    ''' Indice plus 16 columns.
    ''' </summary>
    Public Sub TabellaLiquidazioneIva()

        ' If any later line raises an error, execution moves on to the next line instead of
        ' leaving the method. This means Dispose is still reached and the caller never sees an
        ' exception.
        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim Tabella As String

        Tabella = "TabellaLiquidazioneIva"

        ' The plain assignment, not an append, throws away whatever an earlier call left in the
        ' shared g_Comando. The MEDIUMINT UNSIGNED key caps the auto-numbered Indice at 16,777,215
        ' rows.
        g_Comando = "CREATE TABLE IF NOT EXISTS " + Tabella + " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' CREATE must stay first in the batch, because on a new database every ALTER needs the
        ' table to exist already. The text returned by CampoDB for each name, type and length is
        ' placed straight after ADD COLUMN IF NOT EXISTS, so it must form a valid column
        ' definition.
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceDocumento", "LONG", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Tipo", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("RiferimentoInterno", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Documento", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Numero", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Serie", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Data", "DATE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Cliente", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Totale", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Iva", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IvaADebito", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IvaACredito", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("EsigibilitaIva", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoMovimento", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DataLiquidazioneIva", "DATE", "") + ";"
        ' Adding a new column means adding another line of this form here. Because of IF NOT
        ' EXISTS, databases that already have the table get only the new column.
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SplitPayment", "INTEGER", "") + ";"

        ' The full batch of 17 statements goes out as one command text on the shared data
        ' connection.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        ' ExecuteNonQuery is called once for the whole batch, and its returned row count is
        ' ignored.
        Comando.ExecuteNonQuery()

        ' The command object is released on every path, including after a failed execution,
        ' because of the Resume Next handler above.
        Comando.Dispose()

        ' Turns off the Resume Next handler, so later code in this method would raise errors
        ' normally again.
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Builds the table of VAT summaries by period. After the first run it holds Indice plus 10
    ''' columns, and repeated calls leave existing data and columns in place.
    ''' </summary>
    Public Sub TabellaRiepilogoIva()

        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim Tabella As String

        Tabella = "TabellaRiepilogoIva"

        ' As in the other methods, this assignment starts a new batch in g_Comando. The CREATE
        ' statement has to come before the ALTERs that follow it.
        g_Comando = "CREATE TABLE IF NOT EXISTS " + Tabella + " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Mensile", "INTEGER", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Trimestrale", "INTEGER", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Anno", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Mese", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Trimestre", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AccontoGiaVersato", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SaldoPrecedenteADebito", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SaldoPrecedenteACredito", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Maggiorazione", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Tipo", "TEXT", "256") + ";"

        ' The 11-statement batch is sent as one command on ConnessioneDBMySql_Dati.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        ' Ends the local Resume Next handling before the method returns.
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Builds the table of agents. On an empty database it ends up with Indice plus 6 columns.
    ''' </summary>
    Public Sub TabellaAgenti()

        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim Tabella As String

        Tabella = "TabellaAgenti"

        ' Starts a new batch in g_Comando with the CREATE statement, so the column additions below
        ' always find the table.
        g_Comando = "CREATE TABLE IF NOT EXISTS " + Tabella + " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Codice", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Agente", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeProvvigione", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Attivo", "INTEGER", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Predefinito", "INTEGER", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoProvvigione", "TEXT", "256") + ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        ' Any failure while running the batch is swallowed by the handler set at the top of the
        ' method.
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Builds the table of agent movements. After the first call it has Indice plus 22 columns.
    ''' </summary>
    Public Sub TabellaMovimentiAgenti()

        On Error Resume Next
        Dim Comando As New MySqlCommand
        Dim Tabella As String

        Tabella = "TabellaMovimentiAgenti"

        ' Replaces the shared command text with this table's CREATE statement before the 22 ALTER
        ' statements are appended.
        g_Comando = "CREATE TABLE IF NOT EXISTS " + Tabella + " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceAgente", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Agente", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DescrizioneLungaAgente", "TEXT", "256") + ";"
        ' The column types passed to CampoDB are the strings written here, such as LONG. What
        ' reaches the server is whatever definition CampoDB builds from them.
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceDocumento", "LONG", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceDocumento", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoDocumento", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroDocumento", "LONG", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SerieDocumento", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DataDocumento", "DATE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DescrizioneLungaDocumento", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceAnagrafica", "LONG", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceAnagrafica", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("RagioneSociale", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DescrizioneLungaCliente", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Indirizzo", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Cap", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Comune", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Provincia", "TEXT", "256") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("BaseDiCalcolo", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Provvigione", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ProvvigioneMaturata", "DOUBLE", "") + ";"
        g_Comando = g_Comando + "ALTER TABLE " + Tabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ProvvigionePagata", "INTEGER", "") + ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        ' The whole 23-statement batch is sent in a single ExecuteNonQuery call.
        Comando.ExecuteNonQuery()

        Comando.Dispose()

        ' Restores normal error raising before the method ends.
        On Error GoTo 0
    End Sub

End Class
