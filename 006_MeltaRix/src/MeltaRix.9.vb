' Makes sure the configuration table exists in the MySQL data database and has every column listed
' here, adding only the columns that are missing, so the routine works on both new and older
' databases. TabellaConfigurazioni joins one CREATE TABLE IF NOT EXISTS statement and a long run
' of ALTER TABLE ... ADD COLUMN IF NOT EXISTS statements into the shared string g_Comando. CampoDB
' produces each column definition from a name, a type name and a size. The whole script is then
' sent as one batch over ConnessioneDBMySql_Dati, which must already be open, and any error is
' silently ignored.
Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The schema upgrade can be repeated: a second run leaves the table unchanged, because every
    ''' statement is guarded by IF NOT EXISTS. The guard checks the column name only. Changing the
    ''' type or size of an existing entry below does not alter a column that is already in a
    ''' database; on existing databases only new names take effect.
    ''' </summary>
    Sub TabellaConfigurazioni()
        ' Under Resume Next, an exception from any line before On Error GoTo 0 is ignored and
        ' execution continues. A failed batch therefore shows no message to the caller, and the
        ' sub still reaches Dispose.
        On Error Resume Next
        ' One command object carries the whole script, so the statements run in the order they are
        ' appended. It is released explicitly at the end.
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        ' The name is spliced unquoted into every statement. Changing it here changes it
        ' everywhere in the script, and it must remain a plain SQL identifier.
        Dim NomeTabella As String = "TabellaConfigurazioni"
        ' Plain assignment, not &=, discards whatever earlier code left in g_Comando, so the batch
        ' starts with this CREATE. It has to come first because each ALTER needs the table to
        ' exist. Indice is a MEDIUMINT UNSIGNED auto-increment primary key, so it holds values
        ' from 1 up to 16777215.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice)) ENGINE=InnoDB DEFAULT CHARSET=latin1 COLLATE=latin1_swedish_ci ;"
        ' Each line appends one complete statement ending in a semicolon. For example, this one
        ' adds "ALTER TABLE TabellaConfigurazioni ADD COLUMN IF NOT EXISTS " followed by whatever
        ' CampoDB returns for ("RagioneSociale", "TEXT", "256"). On a freshly created table, the
        ' columns appear in the same order as these lines.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Indirizzo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Cap", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Comune", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Provincia", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PIva", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceFiscale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Nazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga1", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga2", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Riga3", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordProgramma", "TEXT", "256") & ";"
        ' These display options are passed as INTEGER with an empty size argument. Across the
        ' script, "256" is given only with TEXT, and every other type gets an empty string.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaIntestazioneInStampa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaLogoInStampa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaLogoInDocumenti", "INTEGER", "") & ";"
        ' Nine numbered label columns, NomeCampo1 to NomeCampo9, are each a TEXT of size 256.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo1", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo2", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo3", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo4", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo5", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo6", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo7", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo8", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo9", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Licenza", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Smtp", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeUtenteEmail", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordEmail", "TEXT", "256") & ";"
        ' PortaEmail is passed as LONG rather than INTEGER. The SQL type this becomes depends on
        ' how CampoDB maps that name.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PortaEmail", "LONG", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LabelCampoExtra", "TEXT", "256") & ";"

        ' Blank lines split the script into groups, but every group goes into the same g_Comando
        ' and runs in the same batch.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaCreazioneAutomaticaScadenzeDaiDocumenti", "INTEGER", "") & ";"
        ' The decimal places for prices and quantities are stored as INTEGER counts. Separate
        ' DecimaliPrezzoIngresso and DecimaliQtaIngresso columns are added further down.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliPrezzo", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliQta", "INTEGER", "") & ";"

        ' Four label columns with the Articoli suffix, separate from the nine numbered NomeCampo
        ' columns above.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo1Articoli", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo2Articoli", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo3Articoli", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCampo4Articoli", "TEXT", "256") & ";"

        ' A colour is kept in three INTEGER columns, one each for the R, G and B channels, not as
        ' a single packed value. The same three-column pattern repeats for ColoreRagioneSociale
        ' and ColoreRighe below.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreLineaIntestazioneR", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreLineaIntestazioneG", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreLineaIntestazioneB", "INTEGER", "") & ";"
        ' Fractional values such as this one use DOUBLE. The percentage columns and
        ' ImportoMinimoLiquidazioneIva further down use DOUBLE as well.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RitenutaAccontoProposta", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaLineaInStampa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereRagioneSocialeInStampa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroCopieStampaDocumento", "INTEGER", "") & ";"
        ' MEMO is passed for long texts such as this default e-mail body, with an empty size,
        ' unlike the "256" given to TEXT columns.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TestoPredefinitoEmail", "MEMO", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("StampantePredefinita", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeInCorsivo", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RigheInCorsivo", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereRigheInStampa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RigheGrassetto", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSocialeGrassetto", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FontRagioneSociale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FontRighe", "TEXT", "256") & ";"
        ' Second R, G, B triple, laid out in the same way as the ColoreLineaIntestazione columns.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRagioneSocialeR", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRagioneSocialeG", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRagioneSocialeB", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRigheR", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRigheG", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ColoreRigheB", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("VisualizzaImmagineFinePaginaInDocumenti", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SuperataDemo", "INTEGER", "") & ";"

        ' DecimaliValuta joins DecimaliPrezzo and DecimaliQta as a third INTEGER decimal-place
        ' count.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliValuta", "INTEGER", "") & ";"
        ' DataCreazioneDatabase is the only column passed as DATETIME. Every other date column in
        ' this script is passed as DATE.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCreazioneDatabase", "DATETIME", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DomandaRecuperoPassword", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RispostaRecuperoPassword", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SuggerimentoRecuperoPassword", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("FormatoNumerazioneDocumenti", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IT", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NomeCodiceIdentificativoArticolo", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataIDU", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataUltimaConnessioneInternet", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ContatoreAvvisoAggiornamento", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceIdentificativoDB", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataInizioPrimaNota", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ClientDiPostaPredefinito", "TEXT", "256") & ";"
        ' These twelve INTEGER columns come in pairs, each base name followed by its Ivato twin:
        ' one pair for Acquisto, then one pair for each of Vendita1 to Vendita5.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquisto", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoAcquistoIvato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita1Ivato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita2Ivato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita3Ivato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita4Ivato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PredefinitoVendita5Ivato", "INTEGER", "") & ";"
        ' Three more font-size settings are stored as INTEGER, like the earlier
        ' DimensioneCarattere columns.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereRigheDocumento", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereOggettoModelloSemplificato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DimensioneCarattereDescrizioneModelloSemplificato", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataUltimoAccessoCloud", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("SezioneTotaliInMinuscolo", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeCalcoloRitenutaProposta", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ImportoMinimoLiquidazioneIva", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IvaPerCassa", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRimozionePubblicita", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataScadenzaCodiceDiRimozionePubblicita", "DATE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DataCerta", "DATE", "") & ";"
        ' IndiceLogoAziendale is the second column passed as LONG, alongside PortaEmail.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceLogoAziendale", "LONG", "") & ";"
        ' Two DOUBLE percentages, each matched by a TEXT code column on the next lines.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeRivalsaINPS", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercentualeContributoCassaPrevidenziale", "DOUBLE", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRigaRivalsaINPS", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRigaContributoCassaPrevidenziale", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoCassaFatturaPA", "TEXT", "256") & ";"
        ' A block of INTEGER settings, all with the Macro suffix, added in sequence.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaMacro", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InserisciCassaMacro", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaRitenutaCassaMacro", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InserisciINPSMacro", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaRitenutaMacroINPS", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ApplicaRitenutaATutteLeRigheMacro", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("NumeroAnnunciInseriti", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DisattivaeSollerix", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoAttivita", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("TipoVendita", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PIvaUltimaAttivazione", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceControllo", "MEMO", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AggiornaAutomaticamentePrezziArticoliComposti", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PEC", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceUfficio", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceRivenditore", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AccettazionePrivacyPolicy", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliPrezzoIngresso", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("DecimaliQtaIngresso", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("AbilitaGestioneEnasarco", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MetodoDiCompressioneFile", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PercorsoAlternativoClientDiPosta", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("LogoFull", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UtenteFE", "TEXT", "256") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PasswordFE", "TEXT", "256") & ";"
        ' Like TestoPredefinitoEmail, the clause texts are MEMO columns with no size argument.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ClausoleRiparazioni", "MEMO", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("InviaMailAClienteRiparazioni", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("PubblicaStatoRiparazione", "INTEGER", "") & ";"
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("ClausoleInterventi", "MEMO", "") & ";"
        ' To add a setting, append a line like this one before the execution line. A line placed
        ' after it would not be part of the script that gets sent.
        g_Comando &= "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EmailAziendaleRicevuteInterventi", "TEXT", "256") & ";"

        ' CommandText holds the full semicolon-separated script, so every statement is sent in one
        ' call, and the count returned by ExecuteNonQuery is discarded. If the connection is not
        ' open or a statement fails, Resume Next swallows the exception, and nothing records which
        ' columns were actually created.
        Comando.CommandText = g_Comando : Comando.Connection = ConnessioneDBMySql_Dati : Comando.ExecuteNonQuery()
        ' Dispose releases only the command. ConnessioneDBMySql_Dati is not closed here and stays
        ' with whatever code owns it.
        Comando.Dispose()
        ' Ends the Resume Next region. On Error settings in VB apply to a single procedure, so
        ' callers keep their own error handling either way.
        On Error GoTo 0
    End Sub

End Class
