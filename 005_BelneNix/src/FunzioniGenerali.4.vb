' Loads the program's startup settings into module-level globals (prefixed g_) from the MySQL
' connection ConnessioneDB, from per-machine values read through LeggiVarString and
' LeggiVarInteger, and from tables already held in DataSetGenericoDiAppoggio. It reads the first
' row of TabellaConfigurazioni, then TabellaConfigurazioniMF, then the active rows of
' TabellaMagazzini, reusing one MySqlCommand and closing each reader before opening the next.
' After the reads it derives number format strings, the default document code, the generic
' customer index, the warehouse flags and the lot flag. So ConnessioneDB must be open and
' DataSetGenericoDiAppoggio must already hold TabellaTipologieDocumenti and TabellaAnagrafiche
' before CaricaParametri runs.
Partial Module FunzioniGenerali

    ''' <summary>
    ''' Every result is written to shared globals rather than returned, so later code that reads g_
    ''' values sees what this call left behind. A value whose column is null and has no Else branch
    ''' keeps whatever it held before.
    ''' </summary>
    Public Sub CaricaParametri()

        Dim CMD As New MySql.Data.MySqlClient.MySqlCommand
        Dim Lettore As MySql.Data.MySqlClient.MySqlDataReader
        ' Set to True when the UtenteFE or PasswordFE column is null; it is checked only at the
        ' end of the sub, where it triggers CopiaCredenzialiFEInConfigurazioni.
        Dim NonConsideraLaPassword1 As Boolean = False
        Dim I As Integer
        Dim Cmq As String
        Dim RigaLetta() As DataRow
        Dim Rigaletta2 As DataRow
        ' Despite its name, this flag only records whether any document type has Lotti = 1; it
        ' drives g_NessunDocumentoConGestioneLotti below.
        Dim MagazzinoPerModificaTrovato As Boolean

        ' The filter can match many rows, but only the first row returned is read.
        Cmq = "Select * from TabellaConfigurazioni where indice > 0"
        CMD.CommandText = Cmq
        CMD.Connection = ConnessioneDB
        Lettore = CMD.ExecuteReader
        ' If TabellaConfigurazioni has no matching row, none of the assignments in this block run
        ' and the globals keep their previous values. The format strings further down are still
        ' built from those previous decimal counts.
        If Lettore.HasRows = True Then
            Lettore.Read()

            ' A null decimal count becomes 0. The Select Case blocks after the reader closes turn
            ' g_DecimaliPrezzo, g_DecimaliQta and g_DecimaliValuta into format strings.
            If Not IsDBNull(Lettore("DecimaliPrezzo")) Then
                g_DecimaliPrezzo = Lettore("DecimaliPrezzo")
            Else
                g_DecimaliPrezzo = 0
            End If

            If Not IsDBNull(Lettore("DecimaliQta")) Then
                g_DecimaliQta = Lettore("DecimaliQta")
            Else
                g_DecimaliQta = 0
            End If

            If Not IsDBNull(Lettore("RitenutaAccontoProposta")) Then
                g_RitenutaAccontoProposta = Lettore("RitenutaAccontoProposta")
            Else
                g_RitenutaAccontoProposta = 0
            End If

            ' A null copy count defaults to 1, not 0, so a print job still produces one copy.
            If Not IsDBNull(Lettore("NumeroCopieStampaDocumento")) Then
                g_NumeroCopieStampaDocumento = Lettore("NumeroCopieStampaDocumento")
            Else
                g_NumeroCopieStampaDocumento = 1
            End If

            If Not IsDBNull(Lettore("TestoPredefinitoEmail")) Then
                g_TestoEmail = Lettore("TestoPredefinitoEmail")
            Else
                g_TestoEmail = ""
            End If

            ' The printer is a per-machine setting: the key is the computer name followed by
            ' -StampantePredefinita, so each workstation sharing the database keeps its own
            ' printer.
            g_StampantePredefinita = LeggiVarString(My.Computer.Name & "-StampantePredefinita")

            If Not IsDBNull(Lettore("DecimaliValuta")) Then
                g_DecimaliValuta = Lettore("DecimaliValuta")
            Else
                g_DecimaliValuta = 0
            End If

            g_FormatoNumerazioneDocumenti = Lettore("FormatoNumerazioneDocumenti")

            ' The IT column counts as True only when it equals exactly 1; any other value or null
            ' gives False.
            If Not IsDBNull(Lettore("IT")) Then
                If Lettore("IT") = 1 Then
                    g_PIvaConIT = True
                Else
                    g_PIvaConIT = False
                End If
            Else
                g_PIvaConIT = False
            End If

            If Not IsDBNull(Lettore("PIva")) Then
                g_PartitaIvaInseritaInConfigurazioni = Trim(Lettore("PIva"))
            Else
                g_PartitaIvaInseritaInConfigurazioni = ""
            End If

            If Not IsDBNull(Lettore("CodiceFiscale")) Then
                g_CodiceFiscaleInseritoInConfigurazioni = Trim(Lettore("CodiceFiscale"))
            Else
                g_CodiceFiscaleInseritoInConfigurazioni = ""
            End If

            g_NomeCodiceIdentificativoArticolo = Lettore("NomeCodiceIdentificativoArticolo")

            If Not IsDBNull(Lettore("Provincia")) Then
                g_ProvinciaInseritaInConfigurazioni = Lettore("Provincia")
            Else
                g_ProvinciaInseritaInConfigurazioni = ""
            End If

            If Not IsDBNull(Lettore("CodiceIdentificativoDB")) Then
                g_CodiceIdentificativoDB = Lettore("CodiceIdentificativoDB")
            Else
                g_CodiceIdentificativoDB = ""
            End If

            ' Unlike most fields above, this one and the company data fields that follow have no
            ' Else branch, so a null column leaves the global unchanged rather than resetting it.
            If Not IsDBNull(Lettore("DataInizioPrimaNota")) Then
                g_DataInizioPrimaNota = Lettore("DataInizioPrimaNota")
            End If

            If Not IsDBNull(Lettore("RagioneSociale")) Then
                g_RagioneSocialeInseritaInConfigurazioni = Lettore("RagioneSociale")
            End If

            If Not IsDBNull(Lettore("Indirizzo")) Then
                g_IndirizzoInseritoInConfigurazioni = Lettore("Indirizzo")
            End If

            If Not IsDBNull(Lettore("Cap")) Then
                g_CapInseritoInConfigurazioni = Lettore("Cap")
            End If

            If Not IsDBNull(Lettore("Comune")) Then
                g_ComuneInseritoInConfigurazioni = Lettore("Comune")
            End If

            If Not IsDBNull(Lettore("Nazione")) Then
                g_NazioneInseritoInConfigurazioni = Lettore("Nazione")
            End If

            If Not IsDBNull(Lettore("Riga1")) Then
                g_Riga1InseritoInConfigurazioni = Lettore("Riga1")
            End If

            If Not IsDBNull(Lettore("Riga2")) Then
                g_Riga2InseritoInConfigurazioni = Lettore("Riga2")
            End If

            If Not IsDBNull(Lettore("Riga3")) Then
                g_Riga3InseritoInConfigurazioni = Lettore("Riga3")
            End If

            ' A null column gives False; otherwise the column value is passed through Converti10.
            ' The same pattern is used for the other display flags and the macro flags below.
            If Not IsDBNull(Lettore("VisualizzaLogoInDocumenti")) Then
                g_VisualizzaLogoInStampaDocumenti = Converti10(Lettore("VisualizzaLogoInDocumenti"))
            Else
                g_VisualizzaLogoInStampaDocumenti = False
            End If

            If Not IsDBNull(Lettore("VisualizzaImmagineFinePaginaInDocumenti")) Then
                g_VisualizzaImmagineFinePaginaInDocumenti = Converti10(Lettore("VisualizzaImmagineFinePaginaInDocumenti"))
            Else
                g_VisualizzaImmagineFinePaginaInDocumenti = False
            End If

            ' The per-machine value, keyed by computer name, takes priority. The database column
            ' is read only when that value comes back as an empty string.
            g_ClientDiPostaPredefinito = LeggiVarString(My.Computer.Name & "-ClientDiPostaPredefinito")

            If g_ClientDiPostaPredefinito = "" Then
                If Not IsDBNull(Lettore("ClientDiPostaPredefinito")) Then
                    g_ClientDiPostaPredefinito = Lettore("ClientDiPostaPredefinito")
                Else
                    g_ClientDiPostaPredefinito = ""
                End If
            End If

            ' Only the nullness of PredefinitoAcquisto is checked. When it is null, all six
            ' non-Ivato flags become True and all six Ivato flags become False. When it is not
            ' null, all twelve columns are read through Converti10.
            If IsDBNull(Lettore("PredefinitoAcquisto")) = True Then
                g_PredefinitoAcquisto = True
                g_PredefinitoAcquistoIvato = False
                g_PredefinitoVendita1 = True
                g_PredefinitoVendita1Ivato = False
                g_PredefinitoVendita2 = True
                g_PredefinitoVendita2Ivato = False
                g_PredefinitoVendita3 = True
                g_PredefinitoVendita3Ivato = False
                g_PredefinitoVendita4 = True
                g_PredefinitoVendita4Ivato = False
                g_PredefinitoVendita5 = True
                g_PredefinitoVendita5Ivato = False
            Else
                g_PredefinitoAcquisto = Converti10(Lettore("PredefinitoAcquisto"))
                g_PredefinitoAcquistoIvato = Converti10(Lettore("PredefinitoAcquistoIvato"))
                g_PredefinitoVendita1 = Converti10(Lettore("PredefinitoVendita1"))
                g_PredefinitoVendita1Ivato = Converti10(Lettore("PredefinitoVendita1Ivato"))
                g_PredefinitoVendita2 = Converti10(Lettore("PredefinitoVendita2"))
                g_PredefinitoVendita2Ivato = Converti10(Lettore("PredefinitoVendita2Ivato"))
                g_PredefinitoVendita3 = Converti10(Lettore("PredefinitoVendita3"))
                g_PredefinitoVendita3Ivato = Converti10(Lettore("PredefinitoVendita3Ivato"))
                g_PredefinitoVendita4 = Converti10(Lettore("PredefinitoVendita4"))
                g_PredefinitoVendita4Ivato = Converti10(Lettore("PredefinitoVendita4Ivato"))
                g_PredefinitoVendita5 = Converti10(Lettore("PredefinitoVendita5"))
                g_PredefinitoVendita5Ivato = Converti10(Lettore("PredefinitoVendita5Ivato"))
            End If

            ' The three font-size settings fall back to 9 when their columns are null.
            If Not IsDBNull(Lettore("DimensioneCarattereRigheDocumento")) Then
                g_DimensioneCarattereRigheDocumento = Lettore("DimensioneCarattereRigheDocumento")
            Else
                g_DimensioneCarattereRigheDocumento = 9
            End If

            If Not IsDBNull(Lettore("DimensioneCarattereOggettoModelloSemplificato")) Then
                g_DimensioneCarattereOggettoModelloSemplificato = Lettore("DimensioneCarattereOggettoModelloSemplificato")
            Else
                g_DimensioneCarattereOggettoModelloSemplificato = 9
            End If

            If Not IsDBNull(Lettore("DimensioneCarattereDescrizioneModelloSemplificato")) Then
                g_DimensioneCarattereDescrizioneModelloSemplificato = Lettore("DimensioneCarattereDescrizioneModelloSemplificato")
            Else
                g_DimensioneCarattereDescrizioneModelloSemplificato = 9
            End If

            ' The field is True only when the column equals exactly 1; a null or any other value
            ' gives False.
            If Not IsDBNull(Lettore("SezioneTotaliInMinuscolo")) Then
                If Lettore("SezioneTotaliInMinuscolo") = 1 Then
                    g_SezioneTotaliInMinuscolo = True
                Else
                    g_SezioneTotaliInMinuscolo = False
                End If
            Else
                g_SezioneTotaliInMinuscolo = False
            End If

            ' A zero or negative percentage is treated as missing and replaced by 100, the same as
            ' null. For example, a stored 0 yields 100, while a stored 20 is kept as 20.
            If Not IsDBNull(Lettore("PercentualeCalcoloRitenutaProposta")) Then
                If Lettore("PercentualeCalcoloRitenutaProposta") <= 0 Then
                    g_PercentualeCalcoloRitenutaProposta = 100
                Else
                    g_PercentualeCalcoloRitenutaProposta = Lettore("PercentualeCalcoloRitenutaProposta")
                End If
            Else
                g_PercentualeCalcoloRitenutaProposta = 100
            End If

            ' Negative or null amounts are clamped to 0, while positive amounts are kept. For
            ' example, a stored -5 becomes 0.
            If Not IsDBNull(Lettore("ImportoMinimoLiquidazioneIva")) Then
                If Lettore("ImportoMinimoLiquidazioneIva") <= 0 Then
                    g_ImportoMinimoLiquidazioneIva = 0
                Else
                    g_ImportoMinimoLiquidazioneIva = Lettore("ImportoMinimoLiquidazioneIva")
                End If
            Else
                g_ImportoMinimoLiquidazioneIva = 0
            End If

            If Not IsDBNull(Lettore("IvaPerCassa")) Then
                If Lettore("IvaPerCassa") = 1 Then
                    g_IvaPerCassa = True
                Else
                    g_IvaPerCassa = False
                End If
            Else
                g_IvaPerCassa = False
            End If

            If Not IsDBNull(Lettore("PercentualeRivalsaINPS")) Then
                g_PercentualeRivalsaINPS = Lettore("PercentualeRivalsaINPS")
            Else
                g_PercentualeRivalsaINPS = 0
            End If

            If Not IsDBNull(Lettore("PercentualeContributoCassaPrevidenziale")) Then
                g_PercentualeContributoCassaPrevidenziale = Lettore("PercentualeContributoCassaPrevidenziale")
            Else
                g_PercentualeContributoCassaPrevidenziale = 0
            End If

            ' When these code columns are null, the literal defaults "#RI" and "#CC" are used
            ' instead of an empty string.
            If Not IsDBNull(Lettore("CodiceRigaRivalsaINPS")) Then
                g_CodiceRigaRivalsaINPS = Lettore("CodiceRigaRivalsaINPS")
            Else
                g_CodiceRigaRivalsaINPS = "#RI"
            End If

            If Not IsDBNull(Lettore("CodiceRigaContributoCassaPrevidenziale")) Then
                g_CodiceRigaContributoCassaPrevidenziale = Lettore("CodiceRigaContributoCassaPrevidenziale")
            Else
                g_CodiceRigaContributoCassaPrevidenziale = "#CC"
            End If

            If Not IsDBNull(Lettore("TipoCassaFatturaPA")) Then
                g_TipoCassaFatturaPA = Lettore("TipoCassaFatturaPA")
            Else
                g_TipoCassaFatturaPA = ""
            End If

            If Not IsDBNull(Lettore("AbilitaMacro")) Then
                g_AbilitaMacro = Converti10(Lettore("AbilitaMacro"))
            Else
                g_AbilitaMacro = False
            End If

            If Not IsDBNull(Lettore("InserisciCassaMacro")) Then
                g_InserisciCassaMacro = Converti10(Lettore("InserisciCassaMacro"))
            Else
                g_InserisciCassaMacro = False
            End If

            If Not IsDBNull(Lettore("AbilitaRitenutaCassaMacro")) Then
                g_AbilitaRitenutaCassaMacro = Converti10(Lettore("AbilitaRitenutaCassaMacro"))
            Else
                g_AbilitaRitenutaCassaMacro = False
            End If

            If Not IsDBNull(Lettore("InserisciINPSMacro")) Then
                g_InserisciINPSMacro = Converti10(Lettore("InserisciINPSMacro"))
            Else
                g_InserisciINPSMacro = False
            End If

            If Not IsDBNull(Lettore("AbilitaRitenutaMacroINPS")) Then
                g_AbilitaRitenutaMacroINPS = Converti10(Lettore("AbilitaRitenutaMacroINPS"))
            Else
                g_AbilitaRitenutaMacroINPS = False
            End If

            If Not IsDBNull(Lettore("ApplicaRitenutaATutteLeRigheMacro")) Then
                g_ApplicaRitenutaATutteLeRigheMacro = Converti10(Lettore("ApplicaRitenutaATutteLeRigheMacro"))
            Else
                g_ApplicaRitenutaATutteLeRigheMacro = False
            End If

            If Not IsDBNull(Lettore("AggiornaAutomaticamentePrezziArticoliComposti")) Then
                g_AggiornaAutomaticamentePrezziArticoliComposti = Converti10(Lettore("AggiornaAutomaticamentePrezziArticoliComposti"))
            Else
                g_AggiornaAutomaticamentePrezziArticoliComposti = False
            End If

            ' The CodiceUfficio column feeds g_IdentificativoAziendaleFatturaElettronica; the
            ' column name and the global name differ.
            If Not IsDBNull(Lettore("CodiceUfficio")) Then
                g_IdentificativoAziendaleFatturaElettronica = Lettore("CodiceUfficio")
            Else
                g_IdentificativoAziendaleFatturaElettronica = ""
            End If

            If Not IsDBNull(Lettore("AccettazionePrivacyPolicy")) Then
                If Lettore("AccettazionePrivacyPolicy") = 1 Then
                    g_PrivacyPolicyAccettateSulDatabase = True
                Else
                    g_PrivacyPolicyAccettateSulDatabase = False
                End If
            Else
                g_PrivacyPolicyAccettateSulDatabase = False
            End If

            ' The Ingresso decimal counts fall back to the general price and quantity counts read
            ' earlier in this block. That is why these lines must stay after the DecimaliPrezzo
            ' and DecimaliQta reads.
            If Not IsDBNull(Lettore("DecimaliPrezzoIngresso")) Then
                g_DecimaliPrezzoIngresso = Lettore("DecimaliPrezzoIngresso")
            Else
                g_DecimaliPrezzoIngresso = g_DecimaliPrezzo
            End If

            If Not IsDBNull(Lettore("DecimaliQtaIngresso")) Then
                g_DecimaliQtaIngresso = Lettore("DecimaliQtaIngresso")
            Else
                g_DecimaliQtaIngresso = g_DecimaliQta
            End If

            If Not IsDBNull(Lettore("AbilitaGestioneEnasarco")) Then
                g_AbilitaEnasarco = Converti10(Lettore("AbilitaGestioneEnasarco"))
            Else
                g_AbilitaEnasarco = False
            End If

            If Not IsDBNull(Lettore("MetodoDiCompressioneFile")) Then
                g_MetodoDiCompressioneFile = Lettore("MetodoDiCompressioneFile")
            Else
                g_MetodoDiCompressioneFile = ""
            End If

            If Not IsDBNull(Lettore("PercorsoAlternativoClientDiPosta")) Then
                g_PercorsoAlternativoClientDiPosta = Lettore("PercorsoAlternativoClientDiPosta")
            Else
                g_PercorsoAlternativoClientDiPosta = ""
            End If

            If Not IsDBNull(Lettore("LogoFull")) Then
                g_LogoFullAzienda = Converti10(Lettore("LogoFull"))
            Else
                g_LogoFullAzienda = False
            End If

            If Not IsDBNull(Lettore("PEC")) Then
                g_PECInseritaInConfigurazioni = Lettore("PEC")
            Else
                g_PECInseritaInConfigurazioni = ""
            End If

            ' The user code is stored upper-cased. A null column clears it and marks the
            ' credentials for copying at the end of the sub.
            If Not IsDBNull(Lettore("UtenteFE")) Then
                g_CodiceClientezalvoVo = UCase(Lettore("UtenteFE"))
            Else
                NonConsideraLaPassword1 = True
                g_CodiceClientezalvoVo = ""
            End If

            ' A null password has the same effect as a null user code: the field is cleared and
            ' NonConsideraLaPassword1 is set. Either field being null is enough to trigger the
            ' copy.
            If Not IsDBNull(Lettore("PasswordFE")) Then
                g_PasswordCifratazalvoVo = Lettore("PasswordFE")
            Else
                NonConsideraLaPassword1 = True
                g_PasswordCifratazalvoVo = ""
            End If

            If Not IsDBNull(Lettore("ClausoleRiparazioni")) Then
                g_ClausoleRiparazioni = Lettore("ClausoleRiparazioni")
            Else
                g_ClausoleRiparazioni = ""
            End If

            If Not IsDBNull(Lettore("InviaMailAClienteRiparazioni")) Then
                g_InviaMailAClienteRiparazioni = Converti10(Lettore("InviaMailAClienteRiparazioni"))
            Else
                g_InviaMailAClienteRiparazioni = False
            End If

            If Not IsDBNull(Lettore("PubblicaStatoRiparazione")) Then
                g_PubblicaStatoRiparazione = Converti10(Lettore("PubblicaStatoRiparazione"))
            Else
                g_PubblicaStatoRiparazione = False
            End If

            If Not IsDBNull(Lettore("ClausoleInterventi")) Then
                g_ClausoleInterventi = Lettore("ClausoleInterventi")
            Else
                g_ClausoleInterventi = ""
            End If

        End If
        ' The reader must be closed here because the same command and connection are reused for
        ' the next query. MySQL Connector allows only one open reader per connection.
        Lettore.Close()

        ' This is a per-machine integer setting converted with Converti10; it does not depend on
        ' the configuration row.
        g_ProponiCodiceAnagraficaAutomaticamente = Converti10(LeggiVarInteger("F_SchedaAnagrafica_ProponiCodiceAutomaticamente"))

        ' Each decimal count from 0 to 6 maps to a format pattern with that many zeros after the
        ' point. For example, 2 gives "###,###,##0.00", which shows 1234.5 as 1,234.50. A count
        ' outside 0 to 6 matches no Case and leaves g_FormatoNumeri as it was.
        Select Case g_DecimaliPrezzo
            Case 0
                g_FormatoNumeri = "###,###,##0"
            Case 1
                g_FormatoNumeri = "###,###,##0.0"
            Case 2
                g_FormatoNumeri = "###,###,##0.00"
            Case 3
                g_FormatoNumeri = "###,###,##0.000"
            Case 4
                g_FormatoNumeri = "###,###,##0.0000"
            Case 5
                g_FormatoNumeri = "###,###,##0.00000"
            Case 6
                g_FormatoNumeri = "###,###,##0.000000"
        End Select

        ' The quantity format follows the same 0 to 6 mapping, driven by g_DecimaliQta.
        Select Case g_DecimaliQta
            Case 0
                g_FormatoQta = "###,###,##0"
            Case 1
                g_FormatoQta = "###,###,##0.0"
            Case 2
                g_FormatoQta = "###,###,##0.00"
            Case 3
                g_FormatoQta = "###,###,##0.000"
            Case 4
                g_FormatoQta = "###,###,##0.0000"
            Case 5
                g_FormatoQta = "###,###,##0.00000"
            Case 6
                g_FormatoQta = "###,###,##0.000000"
        End Select

        ' The currency format follows the same 0 to 6 mapping, driven by g_DecimaliValuta.
        Select Case g_DecimaliValuta
            Case 0
                g_FormatoValuta = "###,###,##0"
            Case 1
                g_FormatoValuta = "###,###,##0.0"
            Case 2
                g_FormatoValuta = "###,###,##0.00"
            Case 3
                g_FormatoValuta = "###,###,##0.000"
            Case 4
                g_FormatoValuta = "###,###,##0.0000"
            Case 5
                g_FormatoValuta = "###,###,##0.00000"
            Case 6
                g_FormatoValuta = "###,###,##0.000000"
        End Select

        ' The code is reset first, so it stays empty when no document type is both default and
        ' active.
        g_CodiceDocumentoPredefinito = ""
        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1
            ' Val turns the cell into a number, so a row qualifies only when both Predefinito and
            ' Attivo equal 1. The first qualifying row in table order wins, and Exit For ignores
            ' any later ones.
            If Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I).Item("Predefinito")) = 1 And Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I).Item("Attivo")) = 1 Then
                g_CodiceDocumentoPredefinito = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I).Item("Codice")
                Exit For
            End If
        Next

        ' The lookup uses the in-memory TabellaAnagrafiche, not the database. If several rows have
        ' Codice CLIGEN, only the first one's Indice is kept. If none match, the index becomes 0.
        RigaLetta = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = 'CLIGEN'")
        If RigaLetta.Count > 0 Then
            For Each Rigaletta2 In RigaLetta
                g_IndiceClienteGenerico = Rigaletta2.Item("Indice")
                Exit For
            Next
        Else
            g_IndiceClienteGenerico = 0
        End If

        ' These two flags are also per-machine values read through LeggiVarInteger and converted
        ' with Converti10.
        g_DisabilitaCreazioneAutomaticaMovimenti = Converti10(LeggiVarInteger("F_PrimaNota_DisabilitaCreazioneAutomaticaMovimenti"))
        g_DisabilitaLogOperazioni = Converti10(LeggiVarInteger("F_LogOperazioni_DisabilitaLog"))

        ' This is a second configuration table, and only its first row is read. A missing row or a
        ' null value both give False.
        Cmq = "Select ProponiImportoRicevuto from TabellaConfigurazioniMF where Indice > 0"
        CMD.CommandText = Cmq
        CMD.Connection = ConnessioneDB
        Lettore = CMD.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()

            If Not IsDBNull(Lettore("ProponiImportoRicevuto")) Then
                g_ProponiImportoRicevuto = Lettore("ProponiImportoRicevuto")
            Else
                g_ProponiImportoRicevuto = False
            End If
        Else
            g_ProponiImportoRicevuto = False
        End If
        ' Closing the reader before the next query is required here too, because the warehouse
        ' query reuses the same command and connection.
        Lettore.Close()


        ' The warehouse array is cleared before refilling. Without this, entries from a previous
        ' call could survive past the new rows.
        Call PulisciVettoreMagazzini()
        I = 1
        ' Only active warehouses are loaded, ordered by Codice, so the slot order follows the code
        ' order.
        Cmq = "Select * from TabellaMagazzini where Attivo = 1 ORDER BY Codice "
        CMD.CommandText = Cmq
        CMD.Connection = ConnessioneDB
        Lettore = CMD.ExecuteReader
        If Lettore.HasRows = True Then
            Do While Lettore.Read
                If I > 20 Then
                    Exit Do
                End If
                VMagazzini(I, 1) = Lettore("Codice")
                VMagazzini(I, 2) = Lettore("Descrizione")
                I = I + 1
            Loop
        End If
        Lettore.Close()
        If I > 2 Then
            g_EsistenzaPiuMagazzini = True
        Else
            g_EsistenzaPiuMagazzini = False
        End If


        MagazzinoPerModificaTrovato = False
        ' Any document type with Lotti equal to 1 is enough to stop the scan. Attivo is not
        ' checked here, so an inactive type with lots also counts.
        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1
            If Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I).Item("Lotti")) = 1 Then
                MagazzinoPerModificaTrovato = True
                Exit For
            End If
        Next

        ' The global is the inverse of the scan result. It is True only when no document type uses
        ' lots.
        If MagazzinoPerModificaTrovato = True Then
            g_NessunDocumentoConGestioneLotti = False
        Else
            g_NessunDocumentoConGestioneLotti = True
        End If

        Call CaricaNomiCampi()                              'Carica tutti i nomi di variabili che serviranno per personalizzare le stampe

        g_EsistenzaLogoAzienda = EsistenzaLogoAzienda()                      'Controlla se esiste il logo azienda. Deve essere nella cartella programmi (X86 per sistemi X64) viene salvato come SollerixLogo.jpg
        g_EsistenzaImmagineFinePaginaDocumenti = EsistenzaImmagineFineDocumenti()    'Controlla se esiste l'immagine finepagina da visualizzare nei documenti. Deve essere nella cartella programmi (X86 per sistemi X64) viene salvato come FinePaginaDocumenti.jpg
        ' This is the companion check for the A5 variant of the end-of-page image, stored in its
        ' own flag.
        g_EsistenzaImmagineFinePaginaDocumentiA5 = EsistenzaImmagineFineDocumentiA5()

        ' The copy runs only when the configuration row was read and at least one of UtenteFE or
        ' PasswordFE was null. If the table returned no row, the flag stays False and nothing is
        ' copied.
        If NonConsideraLaPassword1 = True Then
            CopiaCredenzialiFEInConfigurazioni()
        End If

    End Sub

End Module
