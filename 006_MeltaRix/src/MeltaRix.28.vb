' Ensures four MySQL tables exist with the columns the program expects, creating them or extending
' them in place. Each method builds one batch of SQL in the shared g_Comando string and runs it on
' ConnessioneDBMySql_Dati. The batch is a CREATE TABLE IF NOT EXISTS with an auto-increment Indice
' key, followed by one ALTER TABLE ... ADD COLUMN IF NOT EXISTS per column, with the column text
' produced by CampoDB. The methods are independent and can run in any order, but each one
' overwrites g_Comando, and the connection has to be open before any of them is called. Because
' every clause is conditional, repeated calls leave existing tables and data alone and add only
' the columns that are absent.
Imports MySql.Data.MySqlClient

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

#Region "Variabili Generali"
    ' Stringa contenente il comando passato alla funzione di connessione

    'variabile connessione al database dati

#End Region

#Region "Condizioni Elementi di Produzione"

    ''' <summary>
    ''' Prepares the table of intervention plans, holding customer and destination details, a month,
    ''' a description and a Cadenza text.
    ''' </summary>
    Public Sub TabellaProgrammazioneInterventi()
        ' Any runtime error from here on is skipped silently, including a closed connection or a
        ' statement the server rejects, so the caller gets no signal that the table was not
        ' created or updated.
        On Error Resume Next
        ' Funzione per creare la tabella se non esiste
        ' -----------------------------------------------
        Dim CreaTabella As New MySqlCommand
        ' The name is concatenated directly into the SQL, so it has to stay a fixed literal that
        ' is a valid table identifier.
        Dim NomeTabella As String = "TabellaProgrammazioneInterventi"
        ' Indice is MEDIUMINT UNSIGNED, so key values run from 0 to 16,777,215. The CREATE only
        ' acts when the table is missing, so changing the engine, charset or key type here does
        ' not alter a table that already exists.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' Each column becomes its own semicolon-terminated ALTER statement, so the whole schema
        ' reaches the server as one multi-statement command. IF NOT EXISTS means an existing
        ' column with the same name is left as it is, even if its type differs from the one
        ' requested here.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mese", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneInterventoProgrammato", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneDestinazione", "TEXT", "256") & ";"
        ' Columns added without a position go to the end of the table. Appending a new line after
        ' the last one is therefore the way to extend the schema.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDestinazione", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cadenza", "TEXT", "256") & ";"
        ' The command text is assigned only after the whole batch has been concatenated.
        CreaTabella.CommandText = g_Comando
        CreaTabella.Connection = ConnessioneDBMySql_Dati
        ' The statements run in the order they were appended, and the affected-row count is
        ' discarded.
        CreaTabella.ExecuteNonQuery()
        ' Because of Resume Next, Dispose still runs even if ExecuteNonQuery failed. Disposing the
        ' command does not close ConnessioneDBMySql_Dati, so the connection stays open for the
        ' other table methods.
        CreaTabella.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Prepares the table of individual interventions. It has the same fourteen customer,
    ''' destination and description columns as the plans table, plus IndiceDestinazione, and adds a
    ''' year, a full date, a status and IndiceAssociatoProgrammazione.
    ''' </summary>
    Public Sub TabellaInterventiProgrammati()
        On Error Resume Next
        ' Funzione per creare la tabella se non esiste
        ' -----------------------------------------------
        Dim CreaTabella As New MySqlCommand
        Dim NomeTabella As String = "TabellaInterventiProgrammati"
        ' Same key and table options as the plans table. Each table has its own AUTO_INCREMENT, so
        ' their Indice values are numbered independently.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Mese", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneInterventoProgrammato", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneDestinazione", "TEXT", "256") & ";"
        ' From here on the column lists diverge. IndiceDestinazione is added last in this table
        ' but second to last in the plans table, so the matching names sit at different positions
        ' and a positional read of the two tables does not line up.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoProgrammazione", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Anno", "LONG", "") & ";"
        ' Anno is a LONG kept apart from the DATE in DataCompleta, and nothing in the schema keeps
        ' the two consistent.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCompleta", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceDestinazione", "LONG", "") & ";"
        CreaTabella.CommandText = g_Comando
        CreaTabella.Connection = ConnessioneDBMySql_Dati
        CreaTabella.ExecuteNonQuery()
        CreaTabella.Dispose()
        On Error GoTo 0
    End Sub

#End Region

#Region "Condizioni Variabili"

    ''' <summary>
    ''' Prepares a name/value table with one value column per type: text, integer, long, double and
    ''' date. Each value can therefore be stored in the column that matches its type.
    ''' </summary>
    Public Sub TabellaVariabiliNEW()
        On Error Resume Next
        ' Funzione per creare la tabella se non esiste
        ' -----------------------------------------------
        Dim CreaTabella As New MySqlCommand
        Dim NomeTabella As String = "TabellaVariabiliNEW"
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' IndiceTEXT is a text column separate from the numeric Indice key.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceTEXT", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeVariabile", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreString", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreInteger", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreLong", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDouble", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreDate", "DATE", "") & ";"
        CreaTabella.CommandText = g_Comando
        CreaTabella.Connection = ConnessioneDBMySql_Dati
        CreaTabella.ExecuteNonQuery()
        CreaTabella.Dispose()
        On Error GoTo 0
    End Sub

#End Region

#Region "Condizioni Altri Dati Righe Documento"

    ''' <summary>
    ''' Prepares a table of extra data attached to document rows. Each row is identified by document
    ''' code, number, series, date and row number, and carries a type tag plus text, number and date
    ''' references.
    ''' </summary>
    Public Sub TabellaAltriDatiRigheDocumento()
        On Error Resume Next
        ' Funzione per creare la tabella se non esiste
        ' -----------------------------------------------
        Dim CreaTabella As New MySqlCommand
        Dim NomeTabella As String = "TabellaAltriDatiRigheDocumento"
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoDocumento", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
        ' NumeroDocumento is a LONG and compares numerically.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDato", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoTesto", "TEXT", "256") & ";"
        ' RiferimentoNumero is TEXT, unlike NumeroDocumento, so it sorts and compares as a string:
        ' "10" comes before "9".
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoNumero", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoData", "DATE", "") & ";"
        ' NumeroRiga and Ordinamento are separate INTEGER columns, so a row's number and its
        ' ordering value are stored independently.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRiga", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
        ' g_Comando is overwritten at the start of every method, so after this call it holds only
        ' this table's batch.
        CreaTabella.CommandText = g_Comando
        CreaTabella.Connection = ConnessioneDBMySql_Dati
        CreaTabella.ExecuteNonQuery()
        CreaTabella.Dispose()
        On Error GoTo 0
    End Sub

#End Region

End Class
