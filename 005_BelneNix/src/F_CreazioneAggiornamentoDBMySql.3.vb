' Builds the schema of the configuration table in a MySQL database, but only when the shared mode
' flag says the database is being created from scratch. The method assembles one long SQL batch in
' the shared g_Comando string: a CREATE TABLE with just the key column, then one ALTER TABLE per
' setting column, each column definition produced by CampoDB. The batch runs once, as a single
' command, on the shared ConnessioneDBCreazioneDatabase connection, which the caller must already
' have opened. The method neither opens nor closes that connection, and errors are suppressed for
' the whole body.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneAggiornamentoDBMySql
    Inherits Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its only inputs are the globals
    ''' g_TipoAggiornamentoDatabase and ConnessioneDBCreazioneDatabase, and its only lasting effect
    ''' is on the database itself, plus the text left behind in g_Comando.
    ''' </summary>
    Public Sub TabellaConfigurazioni()
        '****************************************************
        '*** Creazione della tabella TabellaConfigurazione ***
        On Error Resume Next

        ' The command object is created even when the mode check below fails; in that case it is
        ' never used or disposed here.
        Dim ComandoMySql As New MySqlCommand
        ' The table name is held once and reused in the CREATE and in every ALTER, so renaming the
        ' table means changing only this value.
        Dim NomeTabella As String = "TabellaConfigurazioni"
        ' Only the exact string "DaCreare" enables the work; for any other mode value the method
        ' does nothing at all, so columns listed here are never added to an existing database
        ' through this method.
        If g_TipoAggiornamentoDatabase = "DaCreare" Then
            ' Plain assignment, not append, so whatever an earlier step left in the shared
            ' g_Comando is discarded here. The table starts with only the key column because every
            ' other column is added by the ALTERs that follow, and it must come first in the batch
            ' so those ALTERs find the table. MEDIUMINT UNSIGNED gives the key a range of 0 to
            ' 16,777,215, and AUTO_INCREMENT fills it on insert. InnoDB and latin1 apply to the
            ' whole table, so every TEXT column below is limited to latin1 characters.
            g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
            ' Each line appends one complete statement ending in a semicolon. The text is "ALTER
            ' TABLE TabellaConfigurazioni ADD COLUMN IF NOT EXISTS ", then the fragment CampoDB
            ' builds from a name, a type keyword and a size string, then ";". IF NOT EXISTS makes
            ' a statement a no-op when the column is already there, so running the batch twice
            ' does not try to add a column a second time.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PIva", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nazione", "TEXT", "256") & ";"
            ' The three numbered row columns follow the same TEXT/256 pattern as the address
            ' fields above. Their values are separate columns rather than one multi-line field, so
            ' each row is read and written independently.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga1", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga2", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga3", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordProgramma", "TEXT", "256") & ";"
            ' Type keywords other than TEXT are passed with an empty size string. What SQL type
            ' each keyword finally becomes is decided inside CampoDB, not here, so the same
            ' keyword maps the same way in every table built through it.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaIntestazioneInStampa", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaLogoInStampa", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaLogoInDocumenti", "INTEGER", "") & ";"
            ' Nine numbered name columns are added one by one. There is no loop, so adding a tenth
            ' means writing another explicit line in this sequence.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo1", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo2", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo3", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo4", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo5", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo6", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo7", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo8", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo9", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Licenza", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Smtp", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeUtenteEmail", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordEmail", "TEXT", "256") & ";"
            ' "LONG" is passed as the type keyword here and for the logo index further down,
            ' distinct from the "INTEGER" keyword used for most numeric settings. The resulting
            ' column type therefore depends on how CampoDB treats that keyword.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PortaEmail", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LabelCampoExtra", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaCreazioneAutomaticaScadenzeDaiDocumenti", "INTEGER", "") & ";"
            ' The decimal-count settings for price, quantity and later currency are each stored as
            ' their own integer column.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliPrezzo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliQta", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo1Articoli", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo2Articoli", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo3Articoli", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo4Articoli", "TEXT", "256") & ";"
            ' A colour is stored as three separate integer columns, one each for R, G and B,
            ' rather than one packed value. The same pattern is repeated below for the company
            ' name and row colours.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreLineaIntestazioneR", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreLineaIntestazioneG", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreLineaIntestazioneB", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RitenutaAccontoProposta", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaLineaInStampa", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereRagioneSocialeInStampa", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroCopieStampaDocumento", "INTEGER", "") & ";"
            ' "MEMO" is used for settings that may hold longer text than the TEXT/256 columns,
            ' such as the default email body and, later, the clauses and control code.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TestoPredefinitoEmail", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StampantePredefinita", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeInCorsivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RigheInCorsivo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereRigheInStampa", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RigheGrassetto", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeGrassetto", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FontRagioneSociale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FontRighe", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRagioneSocialeR", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRagioneSocialeG", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRagioneSocialeB", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRigheR", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRigheG", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRigheB", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaImmagineFinePaginaInDocumenti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SuperataDemo", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliValuta", "INTEGER", "") & ";"
            ' This column is declared as DATETIME, while the other date settings further down use
            ' DATE, so it is the only one here that can keep a time of day.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCreazioneDatabase", "DATETIME", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DomandaRecuperoPassword", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RispostaRecuperoPassword", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SuggerimentoRecuperoPassword", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FormatoNumerazioneDocumenti", "TEXT", "256") & ";"
            ' Odd names such as this one are created exactly as written, because the column name
            ' string is passed to CampoDB unchanged.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IT", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCodiceIdentificativoArticolo", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataIDU", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataUltimaConnessioneInternet", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ContatoreAvvisoAggiornamento", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIdentificativoDB", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInizioPrimaNota", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ClientDiPostaPredefinito", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquisto", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquistoIvato", "INTEGER", "") & ";"
            ' The default-price flags come in pairs, one plain and one with the Ivato suffix, for
            ' vendita 1 through 5. That gives ten integer columns, added in pair order.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1Ivato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2Ivato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3Ivato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4Ivato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5Ivato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereRigheDocumento", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereOggettoModelloSemplificato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereDescrizioneModelloSemplificato", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataUltimoAccessoCloud", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SezioneTotaliInMinuscolo", "INTEGER", "") & ";"
            ' Percentages and amounts use "DOUBLE", so they are stored as floating-point values
            ' rather than as fixed decimals.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeCalcoloRitenutaProposta", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoMinimoLiquidazioneIva", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaPerCassa", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRimozionePubblicita", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataScadenzaCodiceDiRimozionePubblicita", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCerta", "DATE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceLogoAziendale", "LONG", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRivalsaINPS", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeContributoCassaPrevidenziale", "DOUBLE", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRigaRivalsaINPS", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRigaContributoCassaPrevidenziale", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoCassaFatturaPA", "TEXT", "256") & ";"
            ' The macro-related flags from here to the row-wide withholding flag are stored as
            ' independent integers; the schema does not tie them to one another.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaMacro", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InserisciCassaMacro", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaRitenutaCassaMacro", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InserisciINPSMacro", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaRitenutaMacroINPS", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ApplicaRitenutaATutteLeRigheMacro", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroAnnunciInseriti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DisattivaeSollerix", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoAttivita", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoVendita", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PIvaUltimaAttivazione", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceControllo", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaAutomaticamentePrezziArticoliComposti", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PEC", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceUfficio", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRivenditore", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AccettazionePrivacyPolicy", "INTEGER", "") & ";"
            ' These columns repeat the price and quantity decimal settings as separate "Ingresso"
            ' values instead of reusing the earlier columns.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliPrezzoIngresso", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliQtaIngresso", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaGestioneEnasarco", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiCompressioneFile", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercorsoAlternativoClientDiPosta", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LogoFull", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UtenteFE", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordFE", "TEXT", "256") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ClausoleRiparazioni", "MEMO", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InviaMailAClienteRiparazioni", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PubblicaStatoRiparazione", "INTEGER", "") & ";"
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ClausoleInterventi", "MEMO", "") & ";"
            ' This is the last of 134 ALTER statements appended after the CREATE. Columns are
            ' created in the order of these lines, so on a fresh table this order also fixes their
            ' position. A new column appended after this line still goes out in the single batch
            ' below.
            g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EmailAziendaleRicevuteInterventi", "TEXT", "256") & ";"
            ' The whole multi-statement string is handed over at once. The server therefore runs
            ' the CREATE and every ALTER as one round trip, in the order they were appended.
            ComandoMySql.CommandText = g_Comando
            ' The command borrows the shared connection without taking ownership of it. The
            ' connection must be open before this method runs, and it stays open afterwards for
            ' the caller's next table step.
            ComandoMySql.Connection = ConnessioneDBCreazioneDatabase
            ' ExecuteNonQuery returns an affected-row count, which is discarded; the caller learns
            ' nothing about which statements actually changed the schema.
            ComandoMySql.ExecuteNonQuery()
            ' Dispose releases only the command object; the shared connection passed to it is left
            ' as it was.
            ComandoMySql.Dispose()
        End If

        ' Turns off the error suppression before returning, so an error raised by the caller's
        ' code after this call is not swallowed by this method's handler.
        On Error GoTo 0

    End Sub
End Class
