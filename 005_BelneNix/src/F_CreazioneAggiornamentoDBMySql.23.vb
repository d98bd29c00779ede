' Builds and runs the schema script for TabellaSchedaAssistenza, inside a partial form that has
' one region per table. When the shared g_TipoAggiornamentoDatabase flag is "DaCreare", the
' routine builds one semicolon-separated batch in the shared g_Comando string. The batch starts
' with a CREATE TABLE IF NOT EXISTS that holds only the auto-increment key, followed by one ALTER
' TABLE ... ADD COLUMN IF NOT EXISTS per field. It is executed once over
' ConnessioneDBCreazioneDatabase, which must already be open. Any other flag value leaves the
' database untouched.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Tabelle del DB MySql"


#Region "Dichiarazione Variabili Generali"


#End Region

#Region "Codice Designer"

#End Region

#Region "Dichiarazione ConnessioneDB"
#End Region

#Region "Tabella AnagraficaMagazzino"

#End Region

#Region "Tabella DettagliRubricaAnagraficaMagazzino"

#End Region

#Region "Tabella DestinazioniAnagraficaMagazzino"

#End Region

#Region "Tabella Sedi"

#End Region

#Region "Tabella Listini"

#End Region

#Region "Tabella RelListinoCategorie"

#End Region

#Region "Tabella DettagliListino"

#End Region

#Region "Tabella ArticoliMagazzino"

#End Region

#Region "Tabella MovimentiMagazzino"


#End Region

#Region "Tabella Contatori"

#End Region

#Region "TabelleGestioneArticoloAlias"


#End Region

#Region "RelArticoloAliasCliente"


#End Region

#Region "TabellaSerialiMagazzino"

#End Region

#Region "TabellaSchedaAssistenza"
    ''' <summary>
    ''' Safe to call repeatedly because the table and every column are guarded by IF NOT EXISTS. A
    ''' second run on an existing table adds only the missing columns and leaves existing ones,
    ''' including their types, unchanged.
    ''' </summary>
    Public Sub TabellaSchedaAssistenza()
        ' With Resume Next, a failure while building or executing the batch is swallowed and
        ' control moves on to the next statement. The caller gets no exception and no sign that
        ' the table was not created, and Dispose still runs after a failed ExecuteNonQuery.
        On Error Resume Next

        Dim ComandoSql As New MySqlCommand

        ' Every generated statement reads the table name from this one variable, so renaming the
        ' table means changing only this value.
        Dim Tabella As String = "TabellaSchedaAssistenza"

        ' Only the "DaCreare" mode is handled; for any other value nothing is built and no command
        ' is sent.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Assigning with = instead of += resets the shared g_Comando, so text left by a table
            ' routine that ran earlier is not sent again. The table starts with just the Indice
            ' key and every other field comes from the ALTER statements below, so the same batch
            ' works on a fresh database and on an older layout of this table.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " (" & _
            "Indice" & " " & "MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice))" & _
            " ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

            ' Each line appends one complete statement ending in ";". The string CampoDB builds
            ' from the field name, type name and size goes directly after ADD COLUMN IF NOT
            ' EXISTS, so it has to be a full column definition. TEXT fields pass "256" as the
            ' third argument, while LONG, DATE, MEMO, INTEGER and DOUBLE fields pass an empty one.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceSchedaAssistenza", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoSchedaAssistenza", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroSchedaAssistenza", "LONG", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataSchedaAssistenza", "DATE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInterventoRiparazione", "DATE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OraIntervento", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DurataIntervento", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Incaricato", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoIntervento", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "MEMO", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PartitaIva", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscale", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ProvinciaDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StatoDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TelefonoDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteDestinazione", "MEMO", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InterventoRiparazioneRichiesta", "MEMO", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InterventoRiparazioneEffettuata", "MEMO", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreAvanzamentoRiparazione", "INTEGER", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DicituraAvanzamentoRiparazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Fatturato", "INTEGER", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoDiRiferimento", "TEXT", "256") & ";"

            ' ADD COLUMN without a position clause appends at the end of the table, so in a newly
            ' created table the columns appear in the order of these lines. A new field is added
            ' by appending another line of the same form.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ZonaDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DescrizioneArticolo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MarcaArticolo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ModelloArticolo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerialeArticolo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AccessoriArticolo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NoteArticolo", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaInclusa", "INTEGER", "") & ";"


            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Email", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cognome", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nome", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoAnagrafica", "TEXT", "256") & ";"

            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleImponibile", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleIva", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TotaleDocumento", "DOUBLE", "") & ";"


            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDestinazione", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceUfficio", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PEC", "TEXT", "256") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Altro", "TEXT", "256") & ";"



            ' The whole batch goes through a single ExecuteNonQuery, and the server runs its
            ' statements in order, so the CREATE must stay first. The command is disposed right
            ' after execution; the connection is not closed here.
            ComandoSql.CommandText = g_Comando : ComandoSql.Connection = ConnessioneDBCreazioneDatabase : ComandoSql.ExecuteNonQuery() : ComandoSql.Dispose()
        End If

        On Error GoTo 0
    End Sub


#End Region


#Region "TabellaBookingAppunt"


#End Region


#Region "WebAppunt"

#End Region


#End Region

End Class
