' Creates six tables on the database-creation connection, one public procedure per table, and each
' does its work only when g_TipoAggiornamentoDatabase equals "DaCreare". Every procedure builds a
' single batch in the shared g_Comando string. The batch starts with a CREATE TABLE IF NOT EXISTS
' that has an auto-increment Indice primary key, followed by one ALTER TABLE ADD COLUMN IF NOT
' EXISTS per field, with the field text produced by CampoDB. The batch is sent with one
' ExecuteNonQuery on ConnessioneDBCreazioneDatabase, which the caller must have open beforehand.
' Because of the IF NOT EXISTS clauses, running a procedure again against an existing table only
' adds the columns it lacks.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends a batch of 19 statements: the CREATE plus 18 ALTERs. On a fresh table the columns
    ''' appear in the same order they are appended here, and a column added later to an existing
    ''' table goes after all current columns.
    ''' </summary>
    Public Sub TabellaAssociataSchedaProduzione()
        ' With Resume Next, any failing line is skipped and execution moves on. For example, if
        ' the connection is Nothing, ExecuteNonQuery raises an error, Dispose still runs, and the
        ' caller sees no exception.
        On Error Resume Next
        Dim sqlCmd As MySqlCommand = New MySqlCommand
        Dim Tabella As String = "TabellaAssociataSchedaProduzione"
        ' Any other value of the mode string skips the whole block, so no SQL reaches the server.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' This line assigns rather than appends, which resets g_Comando so that text left by
            ' an earlier procedure is not sent again. The CREATE must come first because every
            ' following ALTER needs the table to exist. MEDIUMINT UNSIGNED limits Indice to
            ' 16,777,215.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " " &
                        "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' CampoDB gets the column name, a type token and a size. TEXT fields pass "256", while
            ' the other types pass an empty third argument.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceAssociatoSchedaProduzione", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceArticolo", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceArticolo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("DescrizioneArticolo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("UMArticolo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("QuantitaArticolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("TotaleQuantitaArticolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("PrezzoArticolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("PrezzoAcquistoArticolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Giacenza", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("TotalePrezzoAcquistoArticolo", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceIvaArticolo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("NumeroLotto", "TEXT", "256") & ";"
            ' ScadenzaLotto and ScadenzaLottoOK are both DATE columns, each paired with its own
            ' lot-number text column.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("ScadenzaLotto", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("NumeroLottoOK", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("ScadenzaLottoOK", "DATE", "") & ";"
            ' The final semicolon closes the last ALTER, so every statement in the batch ends the
            ' same way.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("ArticoloNonMovimentaMagazzino", "INTEGER", "") & ";"
            ' The whole multi-statement string travels in one command, so the connection must
            ' accept several statements per call.
            sqlCmd.CommandText = g_Comando
            sqlCmd.Connection = ConnessioneDBCreazioneDatabase
            sqlCmd.ExecuteNonQuery()
            ' Dispose sits inside the If, so it only runs when a batch was actually built and
            ' executed.
            sqlCmd.Dispose()
        End If
        ' Turns off the Resume Next handler, so errors raised by any code added after this point
        ' propagate normally.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Sends 14 statements, the CREATE plus 13 ALTERs. NoteDestinazione is the only column here
    ''' that passes the "MEMO" token to CampoDB; the other text fields use "TEXT" with size "256".
    ''' </summary>
    Public Sub TabellaDestinazioniAnagrafica()
        On Error Resume Next
        Dim sqlCmd As MySqlCommand = New MySqlCommand
        Dim Tabella As String = "TabellaDestinazioniAnagrafica"
        ' Uses the same gate as the other procedures, so this table is built only in creation
        ' mode.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " " &
                        "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CapDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("StatoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("NoteDestinazione", "MEMO", "") & ";"
            ' Predefinita is an INTEGER column, while every other field in this table is text or
            ' the LONG link column IndiceAnagrafica.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Predefinita", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("ZonaDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceDestinazione", "TEXT", "256") & ";"
            ' This batch replaces the command text completely, because g_Comando was reset by the
            ' CREATE assignment above.
            sqlCmd.CommandText = g_Comando
            sqlCmd.Connection = ConnessioneDBCreazioneDatabase
            sqlCmd.ExecuteNonQuery()
            sqlCmd.Dispose()
        End If
        On Error GoTo 0

    End Sub


    ''' <summary>
    ''' Sends 11 statements, the CREATE plus 10 ALTERs. Incoming and outgoing amounts are stored in
    ''' two separate DOUBLE columns, Entrate and Uscite, rather than one signed amount.
    ''' </summary>
    Public Sub TabellaPrimaNota()
        On Error Resume Next
        Dim sqlCmd As MySqlCommand = New MySqlCommand
        Dim Tabella As String = "TabellaPrimaNota"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " " &
                        "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' IndiceAssociatoDocumento and IndiceAssociatoScadenza are LONG columns holding index
            ' values of related rows. No foreign-key constraint is declared, so the database does
            ' not check them.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceAssociatoDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceAssociatoScadenza", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Data", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Conto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Descrizione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Soggetto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Entrate", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Uscite", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodicePagamento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("DescrizionePagamento", "TEXT", "256") & ";"
            sqlCmd.CommandText = g_Comando
            sqlCmd.Connection = ConnessioneDBCreazioneDatabase
            sqlCmd.ExecuteNonQuery()
            sqlCmd.Dispose()
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Sends the smallest batch in the file: 4 statements. They create the table and add the Conto
    ''' text, the SaldoIniziale DOUBLE and the DataSaldo DATE columns.
    ''' </summary>
    Public Sub TabellaContiPrimaNota()
        On Error Resume Next
        Dim sqlCmd As MySqlCommand = New MySqlCommand
        Dim Tabella As String = "TabellaContiPrimaNota"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " " &
                        "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Conto is TEXT with size "256", the same definition as the Conto column added to
            ' TabellaPrimaNota.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Conto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("SaldoIniziale", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("DataSaldo", "DATE", "") & ";"
            sqlCmd.CommandText = g_Comando
            sqlCmd.Connection = ConnessioneDBCreazioneDatabase
            sqlCmd.ExecuteNonQuery()
            sqlCmd.Dispose()
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Sends 6 statements. Each row pairs two LONG document indexes, associated and referenced,
    ''' with the referenced document's type, number and date.
    ''' </summary>
    Public Sub TabellaRiferimentiDocumenti()
        On Error Resume Next
        Dim sqlCmd As MySqlCommand = New MySqlCommand
        Dim Tabella As String = "TabellaRiferimentiDocumenti"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " " &
                        "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceDocumentoAssociato", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceDocumentoRiferimento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("DocumentoRiferimento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("NumeroDocumentoRiferimento", "TEXT", "256") & ";"
            ' DataDocumentoRiferimento is a DATE column, while the document number next to it is
            ' kept as text.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("DataDocumentoRiferimento", "DATE", "") & ";"
            sqlCmd.CommandText = g_Comando
            sqlCmd.Connection = ConnessioneDBCreazioneDatabase
            sqlCmd.ExecuteNonQuery()
            sqlCmd.Dispose()
        End If
        ' Errors from this procedure's batch are swallowed like the others, so a failed table
        ' creation here does not stop the next procedure from running.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Sends 8 statements: the CREATE plus 7 ALTERs. IndiceDocumento links each row to a document,
    ''' and the remaining columns hold the codes, type, number and date attached to it.
    ''' </summary>
    Public Sub TabellaDatiAggiuntiviPA()
        On Error Resume Next
        Dim sqlCmd As MySqlCommand = New MySqlCommand
        Dim Tabella As String = "TabellaDatiAggiuntiviPA"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " " &
                        "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " &
                        "PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("IndiceDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceCommessaConvenzione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceCUP", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("CodiceCIG", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Tipo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Numero", "TEXT", "256") & ";"
            ' The Data column is DATE, the same definition used for Data in TabellaPrimaNota.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & _
                CampoDB("Data", "DATE", "") & ";"
            ' The connection is assigned just before execution, and each procedure sets it on its
            ' own new command object.
            sqlCmd.CommandText = g_Comando
            sqlCmd.Connection = ConnessioneDBCreazioneDatabase
            sqlCmd.ExecuteNonQuery()
            sqlCmd.Dispose()
        End If
        ' Restores default error handling before the procedure ends, matching the pattern of the
        ' other five procedures.
        On Error GoTo 0

    End Sub


End Class
