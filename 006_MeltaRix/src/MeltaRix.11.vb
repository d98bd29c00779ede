' Creates two database tables if they are missing and adds any of their columns that are missing,
' so running either routine on an existing database only fills in the gaps. Each routine builds
' one semicolon-separated batch in the shared field g_Comando. The batch starts with CREATE TABLE
' IF NOT EXISTS and adds one ALTER TABLE ... ADD COLUMN IF NOT EXISTS per column, with the column
' definition coming from CampoDB. The batch runs in a single ExecuteNonQuery on
' ConnessioneDBMySql_Dati, which must already be open. Errors are suppressed with On Error Resume
' Next, so the caller gets no signal of failure.
Imports System
Imports MySql.Data.MySqlClient
Imports System.Data.DataTable

Imports <xmlns:ns="urn:schemas-microsoft-com:office:spreadsheet">
Imports System.Security.Cryptography
Imports System.Math

Partial Public Class MeltaRix
    Inherits Form

    ''' <summary>
    ''' Builds the parameter table schema: a CodiceDocumentoAssociato text column, integer flags
    ''' grouped as in the section comments, note texts, and price-update settings that each have one
    ''' purchase slot and five sale slots.
    ''' </summary>
    Sub TabellaParametriDocumenti()
        ' Any error from here on, including a failed execute, is skipped silently and control
        ' moves to the next line, so nothing reports whether the schema changed.
        On Error Resume Next
        Dim Comandi As New MySqlCommand

        ' The name is reused in every statement, so renaming the table only needs this one value.
        Dim NomeTabella As String = "TabellaParametriDocumenti"
        ' Assigning rather than appending discards whatever a previous routine left in the shared
        ' g_Comando. The table starts with only an auto-increment MEDIUMINT UNSIGNED key, and
        ' every other column comes from the ALTERs, so old and new tables end with the same
        ' layout.
        g_Comando = "CREATE TABLE IF NOT EXISTS " + NomeTabella + " " +
            "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) " +
            "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        ' Each statement ends with a semicolon because the whole batch is sent as one command
        ' text. For example, this line appends ALTER TABLE TabellaParametriDocumenti ADD COLUMN IF
        ' NOT EXISTS, followed by CampoDB's fragment for a TEXT column with 256 as the third
        ' argument.
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CodiceDocumentoAssociato", "TEXT", "256") + ";"

        '*********
        'SEZIONE DESTINATARI
        '*********
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DocumentoACliente", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DocumentoAFornitore", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DocumentoDaTerzi", "INTEGER", "") + ";"

        '*********
        'SCHEDE DETTAGLI.
        'la sezione dettagli viene visualizzata quando il documento e' composto da articoli anagrafici
        '*********
        '5.3-22
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CaricaMagazzino", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ScaricaMagazzino", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("ImpegnaMagazzino", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("OrdinaDaClienteMagazzino", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("OrdinaAFornitoreMagazzino", "INTEGER", "") + ";"
        '5.3-22

        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CreaDebito", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CreaCredito", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DatiAccompagnatori", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Destinazione", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Evaso", "INTEGER", "") + ";"

        '*********
        'SCHEDE NOTE
        '*********

        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Tipologia", "TEXT", "256") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Annotazioni", "TEXT", "256") + ";"
        ' This is the only column in the routine declared with the MEMO type name, which is passed
        ' through CampoDB like the others.
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("MessaggioFineDocumento", "MEMO", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AbilitaMessaggioFineDocumento", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("DicituraFirmaFineDocumento", "TEXT", "256") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AbilitaFirmaFineDocumento", "INTEGER", "") + ";"

        '*********
        'PREZZI
        '*********
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AggiornaAcquisto", "INTEGER", "") + ";"
        ' AggiornaAcquisto plus AggiornaVendita1 to 5 form one group of six flags. The
        ' PercentualeRicarico and PrezzoRicarico groups below repeat the same six slots as DOUBLE
        ' columns, so adding another slot means adding it to all three groups.
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AggiornaVendita1", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AggiornaVendita2", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AggiornaVendita3", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AggiornaVendita4", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("AggiornaVendita5", "INTEGER", "") + ";"


        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeRicaricoAcquisto", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeRicaricoVendita1", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeRicaricoVendita2", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeRicaricoVendita3", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeRicaricoVendita4", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PercentualeRicaricoVendita5", "DOUBLE", "") + ";"

        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoRicaricoAcquisto", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoRicaricoVendita1", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoRicaricoVendita2", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoRicaricoVendita3", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoRicaricoVendita4", "DOUBLE", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("PrezzoRicaricoVendita5", "DOUBLE", "") + ";"

        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("VenditaAlBanco", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Agente", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Seriali", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CreaAutomaticamenteAnagraficaArticolo", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("SezioneTotaliInStampa", "TEXT", "256") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("EsportazioneXML", "INTEGER", "") + ";"

        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Lotti", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("CreaAutomaticamenteLotto", "INTEGER", "") + ";"

        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("InserisciCodiceArticoloFornitore", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("GestibileDaAPP", "INTEGER", "") + ";"

        ' The batch is executed only here, after every statement has been concatenated. The CREATE
        ' comes first in the string, so the ALTERs find the table even on a fresh database.
        Comandi.CommandText = g_Comando
        Comandi.Connection = ConnessioneDBMySql_Dati
        ' The statements run in order. DDL commits implicitly, so if one fails, the ones before it
        ' stay applied, and under Resume Next the rest of the routine still runs.
        Comandi.ExecuteNonQuery()
        ' Because of Resume Next, Dispose still runs after an execute error.
        Comandi.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Follows the same pattern for TabellaAutomezzi: five TEXT columns with 256 as the length
    ''' argument, plus two integer flags, Attivo and Predefinito.
    ''' </summary>
    Sub TabellaAutomezzi()
        On Error Resume Next
        Dim Comandi As New MySqlCommand

        Dim NomeTabella As String = "TabellaAutomezzi"
        ' This overwrites g_Comando again, so this routine and TabellaParametriDocumenti can run
        ' in either order without mixing batches. Because the field is shared, they cannot safely
        ' run at the same time.
        g_Comando = "CREATE TABLE IF NOT EXISTS " + NomeTabella + " " +
            "(Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) " +
            "ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"

        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Codice", "TEXT", "256") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Descrizione", "TEXT", "256") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Modello", "TEXT", "256") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Targa", "TEXT", "256") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Proprietario", "TEXT", "256") + ";"
        ' Nothing in this routine limits how many rows may have Predefinito set.
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Attivo", "INTEGER", "") + ";"
        g_Comando &= "ALTER TABLE " + NomeTabella + " ADD COLUMN IF NOT EXISTS " + CampoDB("Predefinito", "INTEGER", "") + ";"
        Comandi.CommandText = g_Comando
        Comandi.Connection = ConnessioneDBMySql_Dati
        ' Runs the CREATE plus seven ALTERs as one batch. Rerunning it on a complete table changes
        ' nothing because each statement is guarded by IF NOT EXISTS.
        Comandi.ExecuteNonQuery()
        Comandi.Dispose()
        On Error GoTo 0
    End Sub

End Class
