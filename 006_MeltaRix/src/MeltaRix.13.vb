' Creates the article table in the MySQL data database if it is missing, then brings an existing
' table up to date by adding any columns it lacks. TabellaArticoli writes a single
' semicolon-separated SQL batch into the shared field g_Comando. It starts with CREATE TABLE and
' follows with one ALTER TABLE per column, each column definition built by CampoDB. The whole
' batch is then sent as one command on ConnessioneDBMySql_Dati. Because every statement is guarded
' by IF NOT EXISTS, the routine can be called on every start-up without harming existing data.
Imports System.Data.OleDb
Imports System.Math
Imports System.Net.Mail


Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Takes no input and returns nothing. The only results are the side effects on the database
    ''' and the text left in g_Comando, which still holds the full batch after the call.
    ''' </summary>
    Public Sub TabellaArticoli()

        ' From here on, any runtime error moves execution to the next line. A failed
        ' ExecuteNonQuery therefore never reaches the caller, and Dispose still runs; a missing
        ' table or column shows up only later, when other code touches it.
        On Error Resume Next

        '//////////////////////////
        'TABELLA ARTICOLI
        '//////////////////////////
        Dim Comando_CreaTabella As New MySql.Data.MySqlClient.MySqlCommand
        ' Holds the table name, which is repeated in every statement below. Renaming the table
        ' means changing only this value, but existing databases would then get a second, empty
        ' table instead of a renamed one.
        Dim MIONOMEFILE As String = "TabellaArticoli"
        ' Plain assignment rather than &=, so any earlier batch left in the shared g_Comando is
        ' thrown away. CREATE must stay first, because every following ALTER needs the table to
        ' exist. The new table holds only the auto-increment key Indice; every other column
        ' arrives through the ALTERs, so a fresh table and an upgraded one end up with the same
        ' columns in the same order.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & MIONOMEFILE & " (" _
        & "Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, " _
        & "PRIMARY KEY (Indice)" _
        & ") ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' UNIQUE makes the database reject a second article with the same Codice. IF NOT EXISTS
        ' skips the whole clause when the column is already there, so editing a type, length or
        ' constraint on this or any later line has no effect on databases that already have the
        ' column.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Codice", "TEXT", "256") & " UNIQUE" & ";"
        ' Text columns get DEFAULT '', so inserts that leave them out store an empty string rather
        ' than relying on whatever CampoDB's definition implies.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione", "MEMO", "") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("UM", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIva", "TEXT", "256") & " DEFAULT ''" & ";"
        ' Numeric columns such as this one get no DEFAULT clause from this code. What a row holds
        ' when an insert omits them depends only on the definition CampoDB returns.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreIva", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Note", "MEMO", "") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoAcquisto", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita1", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita2", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita3", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita4", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita5", "DOUBLE", "") & ";"
        ' Campo1 to Campo4 here, and Campo5 further down, are generic text slots that share the
        ' same 256 length argument and empty default.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo1", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo2", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo3", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo4", "TEXT", "256") & " DEFAULT ''" & ";"

        ' There are five markup columns, one for each of the numbered sale price columns 1 to 5
        ' above, and each uses the same suffix.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita1", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita2", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita3", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita4", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("RicaricoVendita5", "DOUBLE", "") & ";"

        ' Purchase has two discount columns; each of the five sale prices gets its own pair in the
        ' two blocks that follow.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Acquisto", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Acquisto", "DOUBLE", "") & ";"

        ' The first discount for each sale price; the suffix digit matches PrezzoVendita1 to
        ' PrezzoVendita5.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita1", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita2", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita3", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita4", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto1Vendita5", "DOUBLE", "") & ";"

        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita1", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita2", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita3", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita4", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Sconto2Vendita5", "DOUBLE", "") & ";"

        ' ArticoloAttivo is an INTEGER flag with no default, unlike NonMovimentaMagazzino and the
        ' Predefinito flags below, which default to 0.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ArticoloAttivo", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Qta", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinatiPerCliente", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("OrdinatiAFornitore", "DOUBLE", "") & ";"

        ' NonMovimentaMagazzino defaults to 0, so articles inserted without it take the zero value
        ' of this flag.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("NonMovimentaMagazzino", "INTEGER", "") & " DEFAULT 0" & ";"
        ' These are VAT-inclusive counterparts of the purchase price and the five sale prices,
        ' stored as separate DOUBLE columns beside the plain prices.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoAcquistoIvaInclusa", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita1IvaInclusa", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita2IvaInclusa", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita3IvaInclusa", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita4IvaInclusa", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PrezzoVendita5IvaInclusa", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScortaMinima", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QuantitaRiordino", "DOUBLE", "") & ";"
        ' These three text columns are free-form strings with an empty default.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Tipologia", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipologiaPrezziDistinta", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ListinoDaAggiornareDaDistinta", "TEXT", "256") & " DEFAULT ''" & ";"

        ' Flag pairs, one plain and one Ivato, for purchase and then for each of the five sale
        ' prices. All twelve default to 0.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquisto", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquistoIvato", "INTEGER", "") & " DEFAULT 0" & ";"

        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1Ivato", "INTEGER", "") & " DEFAULT 0" & ";"

        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2Ivato", "INTEGER", "") & " DEFAULT 0" & ";"

        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3Ivato", "INTEGER", "") & " DEFAULT 0" & ";"

        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4Ivato", "INTEGER", "") & " DEFAULT 0" & ";"

        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5Ivato", "INTEGER", "") & " DEFAULT 0" & ";"

        ' A text column with the 256 length argument, kept beside the MEMO-typed Descrizione.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Descrizione255", "TEXT", "256") & " DEFAULT ''" & ";"

        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaSoloPrezzoFornitore", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("InTuttiIMagazzini", "INTEGER", "") & " DEFAULT 0" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("EscludiDaStampaListino", "INTEGER", "") & " DEFAULT 0" & ";"
        ' RiallineaGiacenzePerCloud is the only flag in this group without DEFAULT 0.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("RiallineaGiacenzePerCloud", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Campo5", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("UMCampoCalcolato", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ValoreCampoCalcolato", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("DicituraAggiuntivaCampoCalcolato", "TEXT", "256") & " DEFAULT ''" & ";"

        ' Text-typed discount columns: one for purchase and one for each sale price 1 to 5. They
        ' store discounts as strings, next to the DOUBLE discount columns above.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoAcquistoTEXT", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita1TEXT", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita2TEXT", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita3TEXT", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita4TEXT", "TEXT", "256") & " DEFAULT ''" & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("ScontoVendita5TEXT", "TEXT", "256") & " DEFAULT ''" & ";"


        ' Twenty numbered quantity columns, QtaMagazzino01 to QtaMagazzino20, with two-digit
        ' suffixes. They pair by number with the twenty BOOLEAN Magazzino columns that follow.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino01", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino02", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino03", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino04", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino05", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino06", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino07", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino08", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino09", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino10", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino11", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino12", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino13", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino14", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino15", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino16", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino17", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino18", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino19", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("QtaMagazzino20", "DOUBLE", "") & ";"
        ' Twenty BOOLEAN columns, Magazzino01 to Magazzino20, one per quantity column above. No
        ' default is appended.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino01", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino02", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino03", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino04", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino05", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino06", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino07", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino08", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino09", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino10", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino11", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino12", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino13", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino14", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino15", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino16", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino17", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino18", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino19", "BOOLEAN", "") & ";"
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("Magazzino20", "BOOLEAN", "") & ";"

        ' The last column added. A new column belongs at the end of the batch, before the command
        ' is built, so fresh and existing tables get it in the same position.
        g_Comando &= "ALTER TABLE " & MIONOMEFILE & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiciAggiuntivi", "TEXT", "256") & " DEFAULT ''" & ";"

        ' The entire batch, one CREATE and all the ALTERs, is sent as a single command text rather
        ' than one statement per call.
        Comando_CreaTabella.CommandText = g_Comando
        ' The connection must already be open; otherwise ExecuteNonQuery fails and, because of the
        ' error mode set above, the failure passes silently.
        Comando_CreaTabella.Connection = ConnessioneDBMySql_Dati
        ' No rows are expected back; the statements only change the table's structure.
        Comando_CreaTabella.ExecuteNonQuery()
        ' Releases the command object. The connection it used is left open for the rest of the
        ' program.
        Comando_CreaTabella.Dispose()

        ' Turns the resume-next error handling off again. Any code added after this point will
        ' raise errors normally to the caller.
        On Error GoTo 0

    End Sub


End Class
