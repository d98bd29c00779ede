' Creates and upgrades eight MySQL tables, one public Sub per table, for the partial MeltaRix
' form. Each Sub builds one batch of SQL in the shared g_Comando field. The batch is a CREATE
' TABLE IF NOT EXISTS holding only the auto-increment Indice key, then one ALTER TABLE ... ADD
' COLUMN IF NOT EXISTS per column, whose definition CampoDB produces from a name, a type keyword
' and a size. The batch runs once on ConnessioneDBMySql_Dati, which must already be open. Every
' statement is conditional, so the Subs can be called again on an existing database, and On Error
' Resume Next swallows any error.
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the schema of TabellaAssociataDatiAggiuntiviPA. The other Subs below follow the same
    ''' pattern and differ only in the table name and the CampoDB calls.
    ''' </summary>
    Public Sub TabellaAssociataDatiAggiuntiviPA()
        ' From here on a runtime error in any line is skipped and execution goes on with the next
        ' line. A failed CampoDB call, a closed connection or a SQL error therefore leaves the
        ' table missing or incomplete without telling the caller.
        On Error Resume Next
        Dim Comando As New MySqlCommand

        ' The table name is held once here and spliced into every statement, so renaming the table
        ' means changing only this string.
        Dim Parametri As String = "TabellaAssociataDatiAggiuntiviPA"

        ' The first assignment uses = rather than +, which discards whatever an earlier Sub left
        ' in g_Comando. The table starts with only the key column because every other column comes
        ' from the ALTERs. Indice as MEDIUMINT UNSIGNED allows values up to 16,777,215. Engine,
        ' charset and collation apply only when the table is first created, and an existing table
        ' keeps its own.
        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' IF NOT EXISTS makes this a no-op when the column is already there, even if its
        ' definition differs. Changing the type or size passed to CampoDB therefore affects only
        ' newly created columns, not existing databases. A new column is appended at the end of
        ' the table.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("IndiceDocumento", "LONG", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("NumeroLinea", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Articolo", "TEXT", "256") & ";"
        ' Qta here is built with the TEXT keyword and size 256, unlike the DOUBLE Qta in
        ' TabellaRigheSpostamentoArticoli. Code that reads or compares both columns has to allow
        ' for the difference.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Qta", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Tipo", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("NumeroDocumentoPA", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("DescrizioneDocumentoCollegamento", "TEXT", "256") & ";"

        ' All the statements go in one command text, separated by semicolons. The CREATE comes
        ' first in the string, so the table exists before the ALTERs reach it.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        ' ExecuteNonQuery needs the connection to be open. If it is closed, the exception is
        ' swallowed by the handler above and nothing is created.
        Comando.ExecuteNonQuery()
        ' Because of Resume Next, Dispose still runs after a failed execution.
        Comando.Dispose()

        ' Turns the Resume Next handler off again for the rest of this Sub.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds TabellaCodiciFatturaPA. Each row stores a CodiceFatturaPA with its value, together
    ''' with both an index and a code for an associated article.
    ''' </summary>
    Public Sub TabellaCodiciFatturaPA()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim Parametri As String = "TabellaCodiciFatturaPA"

        ' The key and table options are the same as in the other Subs, so Indice has the same
        ' 16,777,215 ceiling.
        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("IndiceArticoloAssociato", "LONG", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceArticoloAssociato", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceFatturaPA", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("ValoreCodiceFatturaPA", "TEXT", "256") & ";"
        ' IndiceArticoloAssociatoOK is a second LONG column next to IndiceArticoloAssociato, and
        ' nothing here relates the two.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("IndiceArticoloAssociatoOK", "LONG", "") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds TabellaUtentiDispositiviMobili, the widest table in this set. A user name and
    ''' password sit alongside a series of INTEGER Permessi columns, a notification token and a
    ''' warehouse code.
    ''' </summary>
    Public Sub TabellaUtentiDispositiviMobili()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim Parametri As String = "TabellaUtentiDispositiviMobili"

        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Utente", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PasswordUtente", "TEXT", "256") & ";"
        ' Attivo and the Permessi columns below are all built with the INTEGER keyword and no
        ' size. CampoDB receives an empty string as its third argument for these.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Attivo", "INTEGER", "") & ";"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("AmministratoreCloud", "INTEGER", "") & ";"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudAnagrafiche", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudArticoli", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudScadenzario", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudScadenzarioSoloConsultazione", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudInterventi", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudInterventiSoloConsultazione", "INTEGER", "") & ";"
        ' PermessiCloudInterventiIncaricato is the only Permessi column built as TEXT 256 rather
        ' than INTEGER.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudInterventiIncaricato", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudFatturazioneElettronica", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("TokenNotifiche", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("TipoVisualizzazione", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudDocumenti", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("PermessiCloudDocumentiSoloConsultazione", "INTEGER", "") & ";"
        ' CodiceMagazzino is added last, so on existing databases it ends up after every earlier
        ' column.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds TabellaSpostamentoArticoli, one row per movement. It holds a code, a type, a LONG
    ''' number, two DATE columns, notes, and departure and arrival warehouse codes.
    ''' </summary>
    Public Sub TabellaSpostamentoArticoli()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim Parametri As String = "TabellaSpostamentoArticoli"

        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceSpostamentoArticoli", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("TipoSpostamentoArticoli", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("NumeroSpostamentoArticoli", "LONG", "") & ";"
        ' Both date columns use the DATE keyword with an empty size, like the INTEGER and LONG
        ' columns.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("DataSpostamentoArticoli", "DATE", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("DataRiferimentoSpostamentoArticoli", "DATE", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Annotazioni", "TEXT", "256") & ";"

        ' The two warehouse codes are repeated on TabellaRigheSpostamentoArticoli, so any change
        ' to their definition has to be made in both Subs.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceMagazzinoPartenza", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceMagazzinoArrivo", "TEXT", "256") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds TabellaRigheSpostamentoArticoli, which holds the lines of a movement. It repeats the
    ''' header columns of TabellaSpostamentoArticoli and adds IndiceSpostamentoArticoli plus the
    ''' item fields. No foreign key is declared, so the database does not enforce the link between
    ''' lines and header.
    ''' </summary>
    Public Sub TabellaRigheSpostamentoArticoli()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim Parametri As String = "TabellaRigheSpostamentoArticoli"

        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' IndiceSpostamentoArticoli is a LONG column and has no constraint here tying it to the
        ' MEDIUMINT Indice of the header table.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("IndiceSpostamentoArticoli", "LONG", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceSpostamentoArticoli", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("TipoSpostamentoArticoli", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("NumeroSpostamentoArticoli", "LONG", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("DataSpostamentoArticoli", "DATE", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("DataRiferimentoSpostamentoArticoli", "DATE", "") & ";"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Codice", "TEXT", "256") & ";"
        ' Descrizione uses the MEMO keyword, while Codice and UM use TEXT with size 256.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Descrizione", "MEMO", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("UM", "TEXT", "256") & ";"
        ' Qta is numeric here (DOUBLE), unlike the TEXT Qta in TabellaAssociataDatiAggiuntiviPA.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Qta", "DOUBLE", "") & ";"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceMagazzinoPartenza", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceMagazzinoArrivo", "TEXT", "256") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds TabellaLotti. Each lot number has a DATE expiry and an INTEGER Attivo column, and is
    ''' tied to an article both by index and by code.
    ''' </summary>
    Public Sub TabellaLotti()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim Parametri As String = "TabellaLotti"

        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("NumeroLotto", "TEXT", "256") & ";"
        ' ScadenzaLotto is a DATE column, so it stores a calendar date only, with no time part.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("ScadenzaLotto", "DATE", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Attivo", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("IndiceArticoloAssociato", "LONG", "") & ";"
        ' Article index and article code are stored side by side, so keeping them consistent with
        ' each other is up to the code that writes the rows.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("CodiceArticoloAssociato", "TEXT", "256") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds TabellaMemo. Each row holds a date, a MEMO description, an INTEGER Eseguita column
    ''' and an INTEGER count of attachments.
    ''' </summary>
    Public Sub TabellaMemo()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim Parametri As String = "TabellaMemo"

        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Data", "DATE", "") & ";"
        ' Descrizione is built with the MEMO keyword, the same as Descrizione in
        ' TabellaRigheSpostamentoArticoli.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Descrizione", "MEMO", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Eseguita", "INTEGER", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("NumeroAllegati", "INTEGER", "") & ";"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Builds TabellaCommesse. Each row holds a code, a TEXT 256 description, MEMO notes and an
    ''' INTEGER Attiva column.
    ''' </summary>
    Public Sub TabellaCommesse()
        On Error Resume Next
        Dim Comando As New MySqlCommand

        Dim Parametri As String = "TabellaCommesse"

        g_Comando = "CREATE TABLE IF NOT EXISTS" & " " & Parametri & " " & "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Codice", "TEXT", "256") & ";"
        ' Descrizione here is TEXT with size 256, whereas the Descrizione columns of TabellaMemo
        ' and TabellaRigheSpostamentoArticoli use MEMO.
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Descrizione", "TEXT", "256") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Annotazioni", "MEMO", "") & ";"
        g_Comando = g_Comando + "ALTER TABLE" & " " & Parametri & " " & "ADD COLUMN IF NOT EXISTS" & " " & CampoDB("Attiva", "INTEGER", "") & ";"

        ' The batch is executed the same way as in the other Subs, and errors are swallowed.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDBMySql_Dati
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        On Error GoTo 0

    End Sub

End Class
