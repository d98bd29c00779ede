' Each public routine here builds one MySQL table, and only when the shared
' g_TipoAggiornamentoDatabase equals "DaCreare". It concatenates a single script in the shared
' g_Comando: first a CREATE TABLE IF NOT EXISTS with an auto-increment Indice key, then one ALTER
' TABLE ... ADD COLUMN IF NOT EXISTS per field, with each field definition produced by CampoDB.
' The script is run with one ExecuteNonQuery on ConnessioneDBCreazioneDatabase, which is used as
' found and never opened here. On Error Resume Next makes every failure silent, so the caller
' cannot tell whether a table or column was created. The IF NOT EXISTS clauses make a second call
' skip what is already there.
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#End Region


#Region "Tabelle del Database MySql"

    ''' <summary>
    ''' Creates the row table for an assistance sheet. The rows carry the sheet's index, code, type,
    ''' number and date, the item's price, discount, VAT and total fields, and the customer code and
    ''' name.
    ''' </summary>
    Public Sub TabellaRigheSchedaAssistenza()

        'ON ERROR
        On Error Resume Next

        ' The command is created before the mode check, so nothing runs when the mode is not
        ' "DaCreare".
        Dim Comando As New MySqlCommand
        ' The table name goes into the SQL unquoted, so it must stay a plain identifier without
        ' spaces or reserved words.
        Dim NomeTabella As String = "TabellaRigheSchedaAssistenza"

        'CREAZIONE DELLA TABELLA
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The key is MEDIUMINT UNSIGNED, so auto-increment values range from 1 to 16,777,215,
            ' and an insert past that limit fails. The table uses InnoDB with latin1 and Swedish
            ' collation. Text outside latin1 cannot be stored as is.
            g_Comando = "CREATE" & " TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice" & " MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Numeric, DATE and MEMO fields pass an empty length string to CampoDB. Only TEXT
            ' fields pass "256". Each ALTER ends in ";" so the whole sequence travels as one
            ' batch.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceSchedaAssistenza", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceSchedaAssistenza", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoSchedaAssistenza", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroSchedaAssistenza", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataSchedaAssistenza", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"
            ' Descrizione uses the MEMO type keyword. Descrizione255 beside it is a separate TEXT
            ' field with length "256". Both columns exist and are written independently.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione255", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoUnitario", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreIva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Totale", "DOUBLE", "") & ";"
            ' Articolo is declared INTEGER, while the index-style fields above use LONG. Code that
            ' reads this column must match the type that CampoDB produces for INTEGER.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Articolo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Scarica", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIvato", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Seriale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Imponibile", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Iva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ivato", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
            ' ScontoTEXT is a text column alongside the numeric Sconto1 and Sconto2. It is not
            ' derived from them by anything shown here.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoTEXT", "TEXT", "256") & ";"
            ' The full script, one CREATE plus 28 ALTER statements, becomes a single command text.
            ' One round trip creates the table and all its columns.
            Comando.CommandText = g_Comando
            ' The connection is not opened here. It must already be open when this routine is
            ' called, or ExecuteNonQuery raises an error, which Resume Next then hides.
            Comando.Connection = ConnessioneDBCreazioneDatabase
            ' If a statement in the batch fails, the exception is swallowed and execution
            ' continues with Dispose. A partly built table can therefore go unnoticed.
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If
        ' Turns the default error handling back on before the routine returns.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Creates the table of planned interventions for a customer destination. It holds the
    ''' customer's index, code and name, the full destination address block, a month, descriptions
    ''' and a cadence text.
    ''' </summary>
    Public Sub TabellaProgrammazioneInterventi()

        'ON ERROR
        On Error Resume Next

        ' As in the other routines, the command object is used only inside the "DaCreare" branch.
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String = "TabellaProgrammazioneInterventi"

        'CREAZIONE DELLA TABELLA
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Uses the same key, engine and charset as the other tables, so Indice has the same
            ' 16,777,215 limit.
            g_Comando = "CREATE" & " TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice" & " MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' ADD COLUMN without a position clause appends at the end. On a new table the columns
            ' therefore follow the order written here. On an existing table, any column added
            ' later goes after the ones already present.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mese", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneInterventoProgrammato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDestinazione", "LONG", "") & ";"
            ' Cadenza and Mese are stored as free text of length "256". Nothing here restricts
            ' their values.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cadenza", "TEXT", "256") & ";"
            ' The 16 ALTER statements and the CREATE are sent together as one batch.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If
        ' Error handling is reset just before the routine returns.
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Creates the table of single scheduled interventions. It repeats the customer and destination
    ''' columns of TabellaProgrammazioneInterventi and adds the linking index, the year, a full date
    ''' and a status.
    ''' </summary>
    Public Sub TabellaInterventiProgrammati()

        'ON ERROR
        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim NomeTabella As String = "TabellaInterventiProgrammati"

        'CREAZIONE DELLA TABELLA
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Indice here is independent of the Indice in TabellaProgrammazioneInterventi. A link
            ' between the two tables is held only in IndiceAssociatoProgrammazione.
            g_Comando = "CREATE" & " TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice" & " MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mese", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneInterventoProgrammato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneDestinazione", "TEXT", "256") & ";"
            ' This column holds a value from another table, but no foreign key is declared. The
            ' database does not check that the referenced row exists.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoProgrammazione", "LONG", "") & ";"
            ' Anno is a LONG column stored beside DataCompleta. The two are kept as separate
            ' fields, so nothing here keeps them consistent.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Anno", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCompleta", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"
            ' IndiceDestinazione comes last, as in TabellaProgrammazioneInterventi. On a new table
            ' it is appended after Stato.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDestinazione", "LONG", "") & ";"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            ' Any failure in this batch is suppressed by the Resume Next set at the start of the
            ' routine.
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Creates a typed key-value table. Each row is named by NomeVariabile and has one column per
    ''' value kind: string, integer, long, double and date.
    ''' </summary>
    Public Sub TabellaVariabiliNEW()

        'ON ERROR
        On Error Resume Next

        ' The command is built and sent only when the mode is "DaCreare".
        Dim Comando As New MySqlCommand
        Dim NomeTabella As String = "TabellaVariabiliNEW"

        'CREAZIONE DELLA TABELLA
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE" & " TABLE IF NOT EXISTS " & NomeTabella & " (" & "Indice" & " MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' IndiceTEXT is a text identifier kept beside the numeric auto-increment Indice. The
            ' two are not tied to each other by anything in this statement.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceTEXT", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeVariabile", "TEXT", "256") & ";"
            ' ValoreString has length "256", like the other TEXT fields. The other value columns
            ' pass an empty length string.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreString", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreInteger", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreLong", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDouble", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDate", "DATE", "") & ";"
            ' The CREATE and the 7 ALTER statements run as one batch.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDBCreazioneDatabase
            Comando.ExecuteNonQuery()
            Comando.Dispose()

        End If
        ' The default error handling is restored at the end, as in every routine in this region.
        On Error GoTo 0
    End Sub

#End Region


End Class
