' Builds and runs the schema-creation SQL for two MySQL tables, one routine per table. Each
' routine acts only when the shared g_TipoAggiornamentoDatabase equals "DaCreare". It then
' overwrites the shared g_Comando with a single semicolon-separated batch. The batch creates the
' table with an auto-increment key and appends one guarded ADD COLUMN statement per field, each
' built with CampoDB. It sends the whole batch over ConnessioneDBCreazioneDatabase in one
' ExecuteNonQuery call. Both routines depend on that connection being open before they are called,
' and they share no other state besides the two globals.
Imports MySql.Data
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Creates TabellaParametriDocumenti with its Indice key plus 48 further columns, sent as one
    ''' batch of 49 statements. Because every statement is guarded by IF NOT EXISTS, running it
    ''' against a database that already has the table adds nothing and removes nothing.
    ''' </summary>
    Public Sub TabellaParametriDocumenti()

        ' From here on, a failing line is skipped and execution continues with the next one. If
        ' ExecuteNonQuery throws, the error is dropped, the caller is not told, and cmd.Dispose
        ' still runs.
        On Error Resume Next

        ' The command is created even when the mode check below fails. In that case it is never
        ' executed or disposed here.
        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand()
        Dim Tabella As String

        Tabella = "TabellaParametriDocumenti"

        ' Any other mode value, including an empty string, makes the routine do nothing.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' The assignment uses "=", not "&=", so whatever an earlier routine left in g_Comando
            ' is discarded. Indice is MEDIUMINT UNSIGNED, so its values cannot exceed 16,777,215.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " (" & _
                "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " & _
                "PRIMARY KEY (Indice)) " & _
                "ENGINE=InnoDB " & _
                "DEFAULT CHARSET=latin1 " & _
                "COLLATE=latin1_swedish_ci ; "


            ' Each ALTER must come after the CREATE in the same string, because it needs the table
            ' to exist when the server reaches it. CampoDB's result is spliced straight after "ADD
            ' COLUMN IF NOT EXISTS ", so it has to be a complete column definition that starts
            ' with the column name. TEXT fields pass "256" as the third argument, while the other
            ' types pass an empty string.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumentoAssociato", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoACliente", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoAFornitore", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DocumentoDaTerzi", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CaricaMagazzino", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScaricaMagazzino", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImpegnaMagazzino", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinaDaClienteMagazzino", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinaAFornitoreMagazzino", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CreaDebito", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CreaCredito", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DatiAccompagnatori", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Destinazione", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Evaso", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Annotazioni", "TEXT", "256") & ";"

            ' This is the only field declared with type "MEMO". The column type the server
            ' receives is whatever CampoDB turns that keyword into.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MessaggioFineDocumento", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaMessaggioFineDocumento", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DicituraFirmaFineDocumento", "TEXT", "256") & ";"


            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaFirmaFineDocumento", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaAcquisto", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaVendita1", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaVendita2", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaVendita3", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaVendita4", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaVendita5", "INTEGER", "") & ";"

            ' The Acquisto and Vendita1 to Vendita5 columns come in parallel groups of six:
            ' Aggiorna as INTEGER, then PercentualeRicarico and PrezzoRicarico as DOUBLE. Adding a
            ' new price level means adding one column to each group.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRicaricoAcquisto", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRicaricoVendita1", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRicaricoVendita2", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRicaricoVendita3", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRicaricoVendita4", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRicaricoVendita5", "DOUBLE", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoRicaricoAcquisto", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoRicaricoVendita1", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoRicaricoVendita2", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoRicaricoVendita3", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoRicaricoVendita4", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoRicaricoVendita5", "DOUBLE", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VenditaAlBanco", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Agente", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Seriali", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CreaAutomaticamenteAnagraficaArticolo", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SezioneTotaliInStampa", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EsportazioneXML", "INTEGER", "") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Lotti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CreaAutomaticamenteLotto", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InserisciCodiceArticoloFornitore", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("GestibileDaAPP", "INTEGER", "") & ";"

            ' At this point the text is, for example, "CREATE TABLE IF NOT EXISTS
            ' TabellaParametriDocumenti (...) ; ALTER TABLE TabellaParametriDocumenti ADD COLUMN
            ' IF NOT EXISTS " followed by the CampoDB output and ";", and so on for each field.
            cmd.CommandText = g_Comando
            cmd.Connection = ConnessioneDBCreazioneDatabase
            ' The statements run in string order. If one fails, the whole call raises an error,
            ' which the handler above then ignores.
            cmd.ExecuteNonQuery()

            cmd.Dispose()

        End If


        ' Switches error handling back to normal so that failures after this point reach the
        ' caller.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Creates TabellaAutomezzi with the same pattern as the routine above. It has its own command
    ''' object and error handler and touches nothing besides the two shared globals and the creation
    ''' connection.
    ''' </summary>
    Public Sub TabellaAutomezzi()

        On Error Resume Next

        Dim cmd As New MySql.Data.MySqlClient.MySqlCommand()
        Dim Tabella As String

        Tabella = "TabellaAutomezzi"

        ' The same "DaCreare" check as above applies here; in any other mode the vehicle table is
        ' left untouched.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then

            ' Uses the same key, engine and latin1 charset as the other table. This resets
            ' g_Comando, so the batch built by TabellaParametriDocumenti is never resent even if
            ' both routines run one after the other.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " (" & _
                "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " & _
                "PRIMARY KEY (Indice)) " & _
                "ENGINE=InnoDB " & _
                "DEFAULT CHARSET=latin1 " & _
                "COLLATE=latin1_swedish_ci ; "

            ' This is the first of seven columns: five TEXT fields of size "256" and two INTEGER
            ' fields, Attivo and Predefinito. With the CREATE, the batch holds eight statements.
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & ";"

            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Modello", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Targa", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Proprietario", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Attivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Predefinito", "INTEGER", "") & ";"

            cmd.CommandText = g_Comando
            cmd.Connection = ConnessioneDBCreazioneDatabase
            ' This runs the eight-statement batch. A failure here is likewise swallowed by On
            ' Error Resume Next.
            cmd.ExecuteNonQuery()

            cmd.Dispose()

        End If


        On Error GoTo 0

    End Sub

End Class
