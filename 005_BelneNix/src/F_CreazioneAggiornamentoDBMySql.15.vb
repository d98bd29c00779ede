' Creates three tables in the MySQL database reached through ConnessioneDBCreazioneDatabase, but
' only when the shared g_TipoAggiornamentoDatabase equals "DaCreare". Each routine follows the
' same path: it overwrites the shared g_Comando with a CREATE TABLE holding only the
' auto-increment key Indice, appends one ALTER TABLE per column built by CampoDB, and sends the
' whole semicolon-separated batch in a single ExecuteNonQuery. Because every statement uses IF NOT
' EXISTS, a repeated call leaves existing tables and columns as they are and only adds what is
' missing. Errors are swallowed by On Error Resume Next, so callers get no failure signal.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and runs one batch of 19 statements for TabellaRigheInventario: the CREATE TABLE,
    ''' then 18 column additions in the order listed.
    ''' </summary>
    Public Sub TabellaRigheInventario()
        ' From here any runtime error, including one raised by ExecuteNonQuery, is ignored and
        ' execution continues at the next line, so Dispose still runs after a failed batch.
        On Error Resume Next

        Dim Comando0 As New MySqlCommand
        Dim NomeTabella As String = "TabellaRigheInventario"

        ' Any other value of the mode flag skips the block and the routine returns without
        ' touching the database.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' Assignment rather than append resets g_Comando, so text left by an earlier routine
            ' is not sent again; the CREATE must come first because the ALTERs that follow need
            ' the table. Indice is a MEDIUMINT UNSIGNED, so it holds 0 to 16,777,215, and the
            ' latin1 charset limits stored text to that character set.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' The size argument is "256" only for TEXT columns and empty for LONG, DATE, MEMO,
            ' DOUBLE and INTEGER, a pattern every routine in this class keeps; a new column should
            ' follow it.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceInventario", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceInventario", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoInventario", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroInventario", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInventario", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Prezzo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreIva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaEffettiva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Acquisto", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Acquisto", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoCalcolo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione255", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoAcquistoTEXT", "TEXT", "256") & ";"

            ' The whole accumulated string becomes one command, so all statements travel together
            ' in a single round trip.
            Comando0.CommandText = g_Comando
            Comando0.Connection = ConnessioneDBCreazioneDatabase
            ' The result count is not read; the call is made only for its schema changes.
            Comando0.ExecuteNonQuery()
            ' Reached both after success and after a swallowed error, because of the resume-next
            ' handling.
            Comando0.Dispose()

        End If

        ' Turns off the resume-next handling before the routine returns.
        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Same pattern for TabellaRiba: one CREATE TABLE followed by 44 column additions, sent as one
    ''' batch of 45 statements.
    ''' </summary>
    Public Sub TabellaRiba()
        On Error Resume Next

        Dim Comando0 As New MySqlCommand
        Dim NomeTabella As String = "TabellaRiba"

        ' The mode check again guards the whole body; nothing runs unless the database is being
        ' created.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' Starting g_Comando afresh keeps the TabellaRigheInventario statements out of this
            ' batch when both routines run one after another.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Columns are added in the listed order, so in a new table they appear after Indice in
            ' this sequence.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PartitaIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Pagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataScadenza", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoScadenza", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleDocumento", "DOUBLE", "") & ";"
            ' Own-bank fields (name, branch, IBAN, BIC, country code, check characters, ABI, CAB,
            ' account) are all TEXT of size "256", mirrored by the customer-bank block that
            ' follows.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AgenziaBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IbanBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BicBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePaeseBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CinIbanBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CinBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbiBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CabBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CCBancaPropria", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AgenziaBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IbanBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("BicBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodicePaeseBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CinIbanBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CinBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbiBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CabBancaCliente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CCBancaCliente", "TEXT", "256") & ";"
            ' EsportataStampata and RibaSelezionata are the only INTEGER columns in this table;
            ' the rest are TEXT, DATE or DOUBLE.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsportataStampata", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroScadenza", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RibaSelezionata", "INTEGER", "") & ";"
            ' The last ALTER also ends with a semicolon, so the batch always closes with a
            ' statement terminator.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteBancaCliente", "TEXT", "256") & ";"

            ' As in the first routine, the complete batch is assigned and run on the shared
            ' creation connection.
            Comando0.CommandText = g_Comando
            Comando0.Connection = ConnessioneDBCreazioneDatabase
            Comando0.ExecuteNonQuery()
            ' Disposed whether or not the batch failed, since errors do not leave the routine.
            Comando0.Dispose()

        End If

        ' Resume-next handling is switched off just before End Sub.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Smallest table of the three: for example, in "DaCreare" mode g_Comando ends up as exactly
    ''' three statements, the CREATE TABLE and two ALTER TABLE column additions.
    ''' </summary>
    Public Sub TabellaPulsantiBanco()
        On Error Resume Next

        ' The command object is created before the mode check, so it exists even when the block is
        ' skipped.
        Dim Comando0 As New MySqlCommand
        Dim NomeTabella As String = "TabellaPulsantiBanco"

        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' Indice provides the auto-increment primary key; NumeroPulsante and Codice below are
            ' plain columns, so nothing here prevents two rows with the same NumeroPulsante.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' NumeroPulsante is INTEGER with an empty size argument, while Codice gets the TEXT
            ' size "256".
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroPulsante", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"

            ' The three-statement batch is executed on the creation connection; a failure in any
            ' statement is swallowed.
            Comando0.CommandText = g_Comando
            Comando0.Connection = ConnessioneDBCreazioneDatabase
            Comando0.ExecuteNonQuery()
            Comando0.Dispose()

        End If

        ' Disables the resume-next handler before returning to the caller.
        On Error GoTo 0

    End Sub

End Class
