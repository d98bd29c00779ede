' Builds and runs the MySQL scripts that create four tables when the shared update mode is
' "DaCreare". Each method writes one multi-statement SQL string into the shared g_Comando field.
' The string starts with a CREATE TABLE IF NOT EXISTS that holds only an auto-increment Indice
' key, then adds one ALTER TABLE ADD COLUMN IF NOT EXISTS per column, with the column text
' supplied by CampoDB. The batch runs once on ConnessioneDBCreazioneDatabase, which must already
' be open when ExecuteNonQuery is called. On Error Resume Next suppresses errors, so every method
' returns normally whether or not its script succeeded.
Imports MySql.Data.MySqlClient
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates the table of extra data for document lines. After the key it adds 11 columns:
    ''' document identifiers (IndiceAssociatoDocumento, code, number, series, date), a TipoDato
    ''' label with text, number and date reference slots, and two INTEGER ordering fields,
    ''' NumeroRiga and Ordinamento.
    ''' </summary>
    Public Sub TabellaAltriDatiRigheDocumento()
        'Creazione Tabella:
        On Error Resume Next
        ' Under On Error Resume Next, a statement that raises is skipped and execution moves to
        ' the next line. An exception from ExecuteNonQuery therefore never reaches the caller.
        Dim MiaQuery As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaAltriDatiRigheDocumento"
        ' Only the exact value "DaCreare" runs the script. For any other update mode the method
        ' creates the command object and returns without touching the database.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Assigning instead of appending resets the shared g_Comando, so text left by another
            ' table method cannot leak into this batch. The table starts with just the Indice key,
            ' and MEDIUMINT UNSIGNED limits it to values from 0 to 16,777,215.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' The server skips each ADD COLUMN IF NOT EXISTS when the column is already present,
            ' so a rerun on an existing table adds only the missing columns. Every statement ends
            ' in a semicolon because they all travel together as one command text.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAssociatoDocumento", "LONG", "") & ";"
            ' Every TEXT column passes "256" as CampoDB's third argument. LONG, DATE, INTEGER and
            ' DOUBLE columns pass an empty string.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroDocumento", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SerieDocumento", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataDocumento", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoDato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoTesto", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoNumero", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoData", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroRiga", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ordinamento", "INTEGER", "") & ";"
            ' The whole batch, 12 statements here (one CREATE plus 11 ALTERs), goes to the server
            ' in a single ExecuteNonQuery call.
            MiaQuery.CommandText = g_Comando
            MiaQuery.Connection = ConnessioneDBCreazioneDatabase
            MiaQuery.ExecuteNonQuery()
            ' Dispose is reached even when ExecuteNonQuery raised, because Resume Next continues
            ' at the following line.
            MiaQuery.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Creates the company data table with 34 columns. Seven are INTEGER: PersonaGiuridica,
    ''' PersonaFisica, SocioUnico, InLiquidazione, Art73 and the two RappresentanteFiscale person
    ''' flags. All the others are TEXT, grouped as Cedente, StabileOrganizzazione, registry and
    ''' capital, RappresentanteFiscale, payment cause codes and contacts.
    ''' </summary>
    Public Sub TabellaDatiAziendaliFE()
        'Creazione Tabella:
        On Error Resume Next
        Dim MiaQuery As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaDatiAziendaliFE"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' The CREATE clause is identical in every method, so every table gets the same Indice
            ' key, InnoDB engine and latin1 character set and collation.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaGiuridica", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaFisica", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDPaeseCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDCodiceCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DenominazioneCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CognomeCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RegimeFiscaleCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiferimentoAmministrazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NazioneCedente", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndirizzoStabileOrganizzazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapStabileOrganizzazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ComuneStabileOrganizzazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NazioneStabileOrganizzazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Ufficio", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroREA", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CapitaleSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SocioUnico", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InLiquidazione", "INTEGER", "") & ";"
            ' The RappresentanteFiscale group repeats the Cedente pattern: two INTEGER person
            ' flags, IDPaese and IDCodice, then Denominazione, Nome and Cognome. A new field for
            ' either party must be added to its own group.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaGiuridicaRappresentanteFiscale", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PersonaFisicaRappresentanteFiscale", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDPaeseRappresentanteFiscale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IDCodiceRappresentanteFiscale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DenominazioneRappresentanteFiscale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeRappresentanteFiscale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CognomeRappresentanteFiscale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Art73", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCausalePagamentoRitenuta", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceCausalePagamentoEnasarco", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Telefono", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Email", "TEXT", "256") & ";"
            ' At 35 statements this is the largest batch in the class. If the server rejects it,
            ' Resume Next catches the error here and the method still goes on to Dispose.
            MiaQuery.CommandText = g_Comando
            MiaQuery.Connection = ConnessioneDBCreazioneDatabase
            MiaQuery.ExecuteNonQuery()
            MiaQuery.Dispose()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Creates a small table holding only IdSdi and Stato, both TEXT with the "256" length
    ''' argument, after the Indice key: three statements in one batch.
    ''' </summary>
    Public Sub TabellaFattureElettroniche()
        'Creazione Tabella:
        On Error Resume Next
        Dim MiaQuery As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaFattureElettroniche"
        ' As in the other methods, when the mode is not "DaCreare" nothing is sent and the method
        ' simply returns.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IdSdi", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"
            MiaQuery.CommandText = g_Comando
            MiaQuery.Connection = ConnessioneDBCreazioneDatabase
            MiaQuery.ExecuteNonQuery()
            MiaQuery.Dispose()

        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Creates TabellaLavorazioniLorvoTia under the same "DaCreare" condition and the same
    ''' swallowed-error handling.
    ''' </summary>
    Public Sub TabellaLavorazioniLorvoTia()
        'Creazione Tabella:
        On Error Resume Next
        ' Builds 24 statements in total: the CREATE and 23 columns. These are five per-shift
        ' fields for each of Turno1 to Turno3, then MQTotali, Formato, Stato and the
        ' IndiceAnagrafica, CodiceAnagrafica and RagioneSociale reference columns.
        Dim MiaQuery As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaLavorazioniLorvoTia"
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Commessa", "LONG", "") & ";"
            ' The five shift columns repeat in the same order for each shift. EntrataTurno,
            ' UscitaTurno, OreLavorateTurno and MinutiLavoratiTurno are LONG, and MQProdottiTurno
            ' is DOUBLE, so a fourth shift would need these same five statements with a new
            ' suffix.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno1", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno1", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno1", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno1", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno1", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno2", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno2", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno2", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno2", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno2", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno3", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno3", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno3", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno3", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno3", "LONG", "") & ";"
            ' MQTotali is DOUBLE like the per-shift MQProdotti columns. Nothing in this script
            ' derives or checks its value.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQTotali", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Formato", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"
            ' IndiceAnagrafica is LONG while CodiceAnagrafica and RagioneSociale are TEXT,
            ' matching the pattern used for document keys in TabellaAltriDatiRigheDocumento.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            MiaQuery.CommandText = g_Comando
            ' The command borrows the shared ConnessioneDBCreazioneDatabase and never opens or
            ' closes it, so the caller manages the connection's lifetime across all four methods.
            MiaQuery.Connection = ConnessioneDBCreazioneDatabase
            MiaQuery.ExecuteNonQuery()
            MiaQuery.Dispose()
        End If
        On Error GoTo 0
    End Sub
End Class
