' Creates the articles table on MySQL when the database is being set up from scratch.
' TabellaArticoli concatenates one CREATE TABLE statement and a long run of ALTER TABLE ... ADD
' COLUMN IF NOT EXISTS statements into the shared g_Comando string. It then sends the whole script
' in a single ExecuteNonQuery on ConnessioneDBCreazioneDatabase, so that connection must already
' be open before the call. CampoDB builds each column's definition text from a name, a type
' keyword and a size. Nothing runs unless g_TipoAggiornamentoDatabase holds "DaCreare".
Imports MySql.Data.MySqlClient
Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits System.Windows.Forms.Form

#Region "Creazione"

    ''' <summary>
    ''' Builds and runs the DDL script for TabellaArticoli; the table and every column are guarded
    ''' by IF NOT EXISTS, so an existing table keeps its data and columns that already exist are
    ''' left as they are.
    ''' </summary>
    Public Sub TabellaArticoli()
        ' With Resume Next, any runtime error moves on to the following statement. A failed
        ' ExecuteNonQuery therefore still reaches Dispose and returns normally, and the caller
        ' gets no sign that the script did not run.
        On Error Resume Next
        ' The command is built here but only gets its text, connection and execution inside the
        ' DaCreare branch.
        Dim UpdCmd As New MySqlCommand
        ' Every statement takes the table name from this variable, so renaming the table only
        ' needs this one value changed.
        Dim Tabella As String = "TabellaArticoli"

        ' The text comparison is exact and case-sensitive under default VB settings, so a value
        ' such as "dacreare" skips all of the work.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Plain assignment rather than += discards whatever the shared g_Comando held before.
            ' The CREATE must lead the script so the table exists for the ALTERs that follow. It
            ' creates only the auto-increment key Indice; MEDIUMINT UNSIGNED caps it at 16,777,215
            ' rows' worth of ids.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & Tabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' The server rejects duplicate codes through the UNIQUE constraint added with this
            ' column, e.g. a second article with the same Codice fails on insert. With Tabella =
            ' "TabellaArticoli" this fragment reads "ALTER TABLE TabellaArticoli ADD COLUMN IF NOT
            ' EXISTS " followed by CampoDB's text and " UNIQUE;".
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & " UNIQUE;"
            ' MEMO is passed to CampoDB with an empty size; MEMO is not a MySQL type name, so
            ' CampoDB's text decides what the server actually receives for this column.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva", "TEXT", "256") & " DEFAULT '';"
            ' Numeric columns such as this one get no DEFAULT clause here, so any default they
            ' have comes from CampoDB's text or from the server.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreIva", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Note", "MEMO", "") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoAcquisto", "DOUBLE", "") & ";"
            ' The five sale price lists each come as a group of parallel columns numbered 1 to 5:
            ' price, markup, two discounts, VAT-inclusive price, default flags and text discount.
            ' Adding a sixth list means a line in every group.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita1", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita2", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita3", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita4", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita5", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo1", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo2", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo3", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo4", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita1", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita2", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita3", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita4", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita5", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Acquisto", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Acquisto", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita1", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita2", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita3", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita4", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita5", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita1", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita2", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita3", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita4", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita5", "DOUBLE", "") & ";"
            ' Flags are stored as INTEGER here; some of them carry DEFAULT 0 and others, like this
            ' one, have no default clause.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ArticoloAttivo", "INTEGER", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinatiPerCliente", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinatiAFornitore", "DOUBLE", "") & ";"
            ' This flag gets DEFAULT 0, so rows inserted without it count as stock-moving unless
            ' the value is set.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NonMovimentaMagazzino", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoAcquistoIvaInclusa", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita1IvaInclusa", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita2IvaInclusa", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita3IvaInclusa", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita4IvaInclusa", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita5IvaInclusa", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScortaMinima", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QuantitaRiordino", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipologiaPrezziDistinta", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ListinoDaAggiornareDaDistinta", "TEXT", "256") & " DEFAULT '';"
            ' The Predefinito columns come in pairs for purchase and each sale list, one plain and
            ' one for the VAT-inclusive price, all defaulting to 0.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquisto", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquistoIvato", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1Ivato", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2Ivato", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3Ivato", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4Ivato", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5Ivato", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione255", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaSoloPrezzoFornitore", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InTuttiIMagazzini", "INTEGER", "") & " DEFAULT 0;"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EscludiDaStampaListino", "INTEGER", "") & " DEFAULT 0;"
            ' Unlike the neighbouring flags, this INTEGER column has no DEFAULT 0.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiallineaGiacenzePerCloud", "INTEGER", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo5", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UMCampoCalcolato", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreCampoCalcolato", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DicituraAggiuntivaCampoCalcolato", "TEXT", "256") & " DEFAULT '';"
            ' The text-typed discount columns sit alongside the DOUBLE Sconto columns above and
            ' default to an empty string.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoAcquistoTEXT", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita1TEXT", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita2TEXT", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita3TEXT", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita4TEXT", "TEXT", "256") & " DEFAULT '';"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita5TEXT", "TEXT", "256") & " DEFAULT '';"
            ' Twenty quantity columns, numbered 01 to 20 with two digits, one per warehouse. Code
            ' that builds these names from a number must pad it to two digits to match.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino01", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino02", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino03", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino04", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino05", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino06", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino07", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino08", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino09", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino10", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino11", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino12", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino13", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino14", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino15", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino16", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino17", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino18", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino19", "DOUBLE", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino20", "DOUBLE", "") & ";"
            ' Twenty BOOLEAN columns with the same 01 to 20 numbering as the quantity columns, so
            ' index n in one group pairs with index n in the other.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino01", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino02", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino03", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino04", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino05", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino06", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino07", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino08", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino09", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino10", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino11", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino12", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino13", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino14", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino15", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino16", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino17", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino18", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino19", "BOOLEAN", "") & ";"
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino20", "BOOLEAN", "") & ";"
            ' New columns must be appended as further IF NOT EXISTS lines. Changing the type or
            ' default of a column already listed has no effect on databases that have it, because
            ' the IF NOT EXISTS guard skips it.
            g_Comando += "ALTER TABLE " & Tabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiciAggiuntivi", "TEXT", "256") & " DEFAULT '';"
            ' The script holds 118 semicolon-separated statements, one CREATE and 117 ALTERs, sent
            ' to the server as one batch.
            UpdCmd.CommandText = g_Comando
            ' The command borrows this shared connection and does not open or close it, so opening
            ' and closing it are up to the caller.
            UpdCmd.Connection = ConnessioneDBCreazioneDatabase
            ' Statements run in order; if one fails, the rest of the batch is not executed, and
            ' Resume Next hides the exception.
            UpdCmd.ExecuteNonQuery()

            ' Dispose releases only the command; the connection stays open for the following
            ' table-creation routines.
            UpdCmd.Dispose()
        End If
        ' GoTo 0 turns normal error handling back on before the method returns.
        On Error GoTo 0
    End Sub
#End Region
End Class
