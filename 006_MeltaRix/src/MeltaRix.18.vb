' Creates or extends three MySQL tables on the data connection, one public procedure per table,
' all part of the MeltaRix form class. Each procedure builds a single SQL script in the shared
' field g_Comando and runs it as one batch on ConnessioneDBMySql_Dati. The script starts with
' CREATE TABLE IF NOT EXISTS, which gives only an auto-increment key, and then one ALTER TABLE ADD
' COLUMN IF NOT EXISTS per column. The text of each column comes from CampoDB, which gets a name,
' a type name and a length. Because every statement is conditional, a procedure can run again on
' an existing database: it adds only the columns that are missing and leaves existing data alone.
Imports System.Data.OleDb
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Globalization.CultureInfo

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

#Region "Variabili Globali"


#End Region

#Region "Creazione tabelle GestioNet"

    '##########################################################################################################################################
    Public Sub TabellaMovimentiArticoli()
        ' Any failure, such as a closed connection or a statement the server rejects, is silently
        ' skipped, so the procedure always returns normally and the caller cannot tell whether the
        ' table is complete.
        On Error Resume Next

        Dim Cmd As New MySqlCommand
        ' The table name is a fixed literal concatenated into every statement, so changing it here
        ' renames the target of the whole script.
        Dim Tabella As String = "TabellaMovimentiArticoli"

        ' This must stay first: the ALTER statements below assume the table exists. Indice is an
        ' unsigned MEDIUMINT, so the key ranges from 0 to 16,777,215. The table uses the latin1
        ' charset, so text columns hold only latin1 characters.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) " & _
        "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' Each line appends one conditional ADD COLUMN followed by a semicolon. A new column is
        ' added by appending a line, and existing databases pick it up on the next run. The server
        ' must accept IF NOT EXISTS on ADD COLUMN.
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataCreazione", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataModifica", "DATE", "") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceDocumento", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceDocumento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoDocumento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroDocumento", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("SerieDocumento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataDocumento", "DATE", "") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("RagioneSociale", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Indirizzo", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Cap", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Comune", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Provincia", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("PartitaIva", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceFiscale", "TEXT", "256") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Codice", "TEXT", "256") & ";"
        ' Type names such as LONG and MEMO go to CampoDB as-is; the server sees only the SQL that
        ' CampoDB returns for them.
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Descrizione", "MEMO", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("UM", "TEXT", "256") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Qta", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoUnitario", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoTotale", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceIva", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("ValoreIva", "DOUBLE", "") & ";"

        ' The five quantity columns from Scarica to OrdinaAFornitore are all DOUBLE with no
        ' length, like the price columns above.
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Scarica", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Carica", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Impegna", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("OrdinaPerCliente", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("OrdinaAFornitore", "DOUBLE", "") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Evaso", "INTEGER", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataRiferimentoMovimentoArticoli", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceMagazzino", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroLotto", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("ScadenzaLotto", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TotaleEvasi", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoMovimento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DescrizioneDocumento", "TEXT", "256") & ";"


        ' The script here is 39 statements, one CREATE and 38 ALTERs, sent as a single command
        ' text, so the connection must allow several statements per command.
        Cmd.CommandText = g_Comando
        ' The connection is shared and owned elsewhere. It must already be open, or
        ' ExecuteNonQuery throws and, under Resume Next, nothing is created.
        Cmd.Connection = ConnessioneDBMySql_Dati
        ' If one statement in the batch fails, the error is swallowed, and the statements after it
        ' cannot be assumed to have run.
        Cmd.ExecuteNonQuery()
        ' Under Resume Next this still runs after a failed execute. Only the command is disposed;
        ' the shared connection stays open for other callers.
        Cmd.Dispose()

        ' Restores normal error handling so that later errors are no longer ignored.
        On Error GoTo 0
    End Sub
    '##########################################################################################################################################
    Public Sub TabellaIvaDelDocumento()

        ' Errors are ignored in the same way as in TabellaMovimentiArticoli.
        On Error Resume Next

        Dim Cmd As New MySqlCommand
        Dim Tabella As String = "TabellaIvaDelDocumento"

        ' Same key layout and charset as the other tables, so Indice here also stops at
        ' 16,777,215.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) " & _
        "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' IndiceDocumento is a LONG column like the one in TabellaMovimentiArticoli, so rows of
        ' both tables can carry the same document index value.
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("IndiceDocumento", "LONG", "") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Codice", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Valore", "DOUBLE", "") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Importo", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Imponibile", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TotaleIvato", "DOUBLE", "") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceDocumento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoDocumento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroDocumento", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("SerieDocumento", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataDocumento", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataRiferimento", "DATE", "") & ";"

        ' The register columns are separate DOUBLE columns next to Imponibile and Importo; this
        ' script stores them and does not derive one from the other.
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("ImponibilePerRegistroIva", "DOUBLE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("ImpostaPerRegistroIva", "DOUBLE", "") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("EsigibilitaIva", "TEXT", "256") & ";"

        ' The script here is 17 statements: one CREATE and 16 ALTERs.
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDBMySql_Dati
        Cmd.ExecuteNonQuery()
        ' The command is disposed even if the batch failed, while the shared connection stays
        ' open.
        Cmd.Dispose()

        On Error GoTo 0

    End Sub
    '##########################################################################################################################################
    Public Sub TabellaInventario()

        ' Errors are ignored here too, so a missing connection leaves the table uncreated without
        ' notice.
        On Error Resume Next

        Dim Cmd As New MySqlCommand
        Dim Tabella As String = "TabellaInventario"

        ' The CREATE must come before the eight ALTER statements that follow it.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) " & _
        "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceInventario", "TEXT", "256") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoInventario", "TEXT", "256") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("NumeroInventario", "LONG", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataInventario", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("DataRiferimentoInventario", "DATE", "") & ";"
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("Annotazioni", "TEXT", "256") & ";"

        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("TipoCalcolo", "TEXT", "256") & ";"
        ' CodiceMagazzino is TEXT with length 256, the same as the column of that name in
        ' TabellaMovimentiArticoli.
        g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceMagazzino", "TEXT", "256") & ";"

        ' The script here is 9 statements, run on the same data connection as the other two
        ' tables.
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDBMySql_Dati
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()

        ' Switches off Resume Next before the procedure returns.
        On Error GoTo 0

    End Sub

#End Region

End Class
