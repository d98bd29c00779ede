' Loads one saved document row from TabellaDocumenti into this form's controls, then rebuilds
' everything that depends on it: document type parameters, rows, deadlines, totals, payment and
' banking tabs, and the lock state. The row is chosen by the number in Indice, read field by field
' from a single data reader, and the reader is closed before the follow-up loaders run. Several
' form-wide flags are raised for the whole load and lowered near the end, so they hold while every
' control is being filled. The elapsed load time is measured with a stopwatch and shown unless the
' load follows a save.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields whose row value may be null are written as "" or False for null instead. Numeric
    ''' fields that come out as zero are shown blank. If no row matches, the controls keep whatever
    ''' they held and only the steps after the reader is closed run.
    ''' </summary>
    Public Sub CaricaDocumento()
        ' Never changed in this method, so it stays True and the later ElseIf takes the
        ' DaTerzi-checked case.
        Dim Tentativi As Boolean = True
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim CodiceAnagraficaCalcolato As String
        Dim Stopwatch As Diagnostics.Stopwatch = New Diagnostics.Stopwatch()
        ' Holds the stored lock value until the end of the method, so DocumentoBloccato is ticked
        ' only once the form is fully populated.
        Dim ValoreDocumentoBloccato As Boolean


        ' Computed before the query, whether or not it is needed, and used only when the loaded
        ' row has an empty customer code.
        CodiceAnagraficaCalcolato = FunzioniGenerali.CalcolaCodiceAnagrafica()

        ' Timing covers the query, every follow-up loader and the grid refreshes, up to the Stop
        ' near the end.
        Stopwatch.Start()

        ' Val turns Indice.Text into a number before it goes into the SQL text: "12abc" becomes
        ' 12, and an empty or non-numeric box becomes 0. The query text is also kept in the shared
        ' g_Comando.
        g_Comando = " select * from TabellaDocumenti where indice = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' The reader stays open across the whole field-copy block below. Every column is read by
        ' name from the one row it returns.
        Lettore = Comando.ExecuteReader
        Me.Cursor = Cursors.WaitCursor
        ' These three flags stay True until the end of the method and are lowered in this order:
        ' events first, then loading, then the warehouse flag after ColoraStatoScadenze.
        NonEffettuareEventiMentreCaricaDocumento = True
        CaricamentoDocumentoInCorso = True
        NonChiedereDiModificareIMgazziniDiOgniArticolo = True

        If Lettore.HasRows Then
            Lettore.Read()

            TipoDocumento.Text = Lettore("TipoDocumento")


            ' The flag is True only while the document code and type are applied, and is lowered
            ' again right after SettaParametriDocumento.
            NonFareSelectChangeTipoDocumento = True
            ''''''''NON ELIMINARE''''''''

            CodiceDocumento.Text = Lettore("CodiceDocumento")
            ' Keeps Doc on the same list position as CodiceDocumento, so the two combos must list
            ' their entries in the same order.
            Doc.SelectedIndex = CodiceDocumento.SelectedIndex
            ' The type of the loaded document (name, numbering group, print format) replaces the
            ' previous one's.
            CaricaTipoDocumento()

            ' Runs before the remaining fields are copied. Later checks in this method read
            ' TipologiaParametriDocumento, and it must already reflect the loaded type when they
            ' do.
            SettaParametriDocumento()

            NonFareSelectChangeTipoDocumento = False

            NumeroDocumento.Text = Lettore("NumeroDocumento")
            DataDocumento.Text = Lettore("DataDocumento")
            SerieDocumento.Text = Lettore("SerieDocumento")
            Riferimento.Text = Lettore("Riferimento")
            ' Optional date columns are written as "" when null, so a value left over from the
            ' previously shown document does not stay on screen.
            If Not IsDBNull(Lettore("DataRiferimento")) Then DataRiferimento.Text = Lettore("DataRiferimento") Else DataRiferimento.Text = ""
            If Not IsDBNull(Lettore("NumeroRiferimento")) Then NumeroRiferimento.Text = Lettore("NumeroRiferimento") Else NumeroRiferimento.Text = ""

            IndiceAnagrafica.Text = Lettore("IndiceAnagrafica")
            CodiceAnagrafica.Text = Lettore("CodiceAnagrafica")


            ' An empty stored customer code is filled with the precomputed code only when
            ' automatic proposal is enabled and the document is not an Autofattura. In every other
            ' case it stays blank.
            If CodiceAnagrafica.Text = "" Then
                If g_ProponiCodiceAnagraficaAutomaticamente = True Then
                    If TipologiaParametriDocumento.Text <> "Autofattura" Then
                        CodiceAnagrafica.Text = CodiceAnagraficaCalcolato
                    End If
                End If
            End If


            ' The flag is True only while the company name is written, and is cleared on the next
            ' line.
            NonAggiornareAnagrafica = True
            ''''''''NON ELIMINARE''''''''
            RagioneSociale.Text = Lettore("RagioneSociale")
            NonAggiornareAnagrafica = False

            Indirizzo.Text = Lettore("Indirizzo")
            Cap.Text = Lettore("Cap")
            Comune.Text = Lettore("Comune")
            Provincia.Text = Lettore("Provincia")

            ' Fiscal code and VAT number go either to the simplified-invoice holder fields or to
            ' the standard ones, depending on which group is visible at this point.
            If GroupBoxIntestatarioFatturaSemplificata.Visible Then
                CodiceFiscaleFatturaSemplificata.Text = Lettore("CodiceFiscale")
                PartitaIvaFatturaSemplificata.Text = Lettore("PartitaIva")
            Else
                CodiceFiscale.Text = Lettore("CodiceFiscale")
                PartitaIva.Text = Lettore("PartitaIva")
            End If

            Stato.Text = Lettore("Stato")

            CodiceBanca.Text = Lettore("CodiceBanca")
            Banca.Text = Lettore("Banca")
            Agenzia.Text = Lettore("Agenzia")
            ' The IBAN is trimmed of surrounding spaces before display. The other bank fields are
            ' shown as stored.
            Iban.Text = Trim(Lettore("Iban"))
            Bic.Text = Lettore("Bic")


            CodicePagamento.Text = Lettore("CodicePagamento")
            ' The flag is True only while the payment description is written, mirroring the
            ' handling of the company name above.
            NonAggiornarePagamento = True
            ''''''''NON ELIMINARE''''''''
            Pagamento.Text = Lettore("Pagamento")
            NonAggiornarePagamento = False


            ' Both deadline mode boxes are set from the row. Further down, only
            ' ScadenzeAutomatiche decides whether deadlines are locked as automatic or manual.
            ScadenzeAutomatiche.Checked = Converti10(Lettore("ScadenzeAutomatiche"))
            ScadenzeManuali.Checked = Converti10(Lettore("ScadenzeManuali"))

            NoteDocumento.Text = Lettore("NoteDocumento")

            TrasportoAMezzoDi.Text = Lettore("TrasportoAMezzoDi")
            If Not IsDBNull(Lettore("DataInizioTrasporto")) Then DataInizioTrasporto.Text = Lettore("DataInizioTrasporto") Else DataInizioTrasporto.Text = ""
            OraInizioTrasporto.Text = Lettore("OraInizioTrasporto")
            Causale.Text = Lettore("Causale")
            If Not IsDBNull(Lettore("Porto")) Then Porto.Text = Lettore("Porto") Else Porto.Text = ""
            Aspetto.Text = Lettore("Aspetto")
            Colli.Text = Lettore("Colli")
            ' A stored package count of 0 is shown as an empty box rather than "0". The weight
            ' below follows the same rule.
            If ConvertiInNumero(Colli.Text) = 0 Then Colli.Text = ""

            Peso.Text = Lettore("Peso")
            If ConvertiInNumero(Peso.Text) = 0 Then Peso.Text = ""

            If Not IsDBNull(Lettore("UMPeso")) Then UMPeso.Text = Lettore("UMPeso") Else UMPeso.Text = ""

            CodiceAutomezzo.Text = Lettore("CodiceAutomezzo")
            DescrizioneAutomezzo.Text = Lettore("DescrizioneAutomezzo")
            Modello.Text = Lettore("Modello")
            Targa.Text = Lettore("Targa")
            Proprietario.Text = Lettore("Proprietario")

            RagioneSocialeDestinazione.Text = Lettore("RagioneSocialeDestinazione")
            IndirizzoDestinazione.Text = Lettore("IndirizzoDestinazione")
            CapDestinazione.Text = Lettore("CapDestinazione")
            ComuneDestinazione.Text = Lettore("ComuneDestinazione")
            ProvinciaDestinazione.Text = Lettore("ProvinciaDestinazione")
            StatoDestinazione.Text = Lettore("StatoDestinazione")
            TelefonoDestinazione.Text = Lettore("TelefonoDestinazione")
            NoteDestinazione.Text = Lettore("NoteDestinazione")

            IndiceVettore.Text = Lettore("IndiceVettore")
            CodiceVettore.Text = Lettore("CodiceVettore")
            RagioneSocialeVettore.Text = Lettore("RagioneSocialeVettore")
            IndirizzoVettore.Text = Lettore("IndirizzoVettore")
            CapVettore.Text = Lettore("CapVettore")
            ComuneVettore.Text = Lettore("ComuneVettore")
            ProvinciaVettore.Text = Lettore("ProvinciaVettore")
            PartitaIvaVettore.Text = Lettore("PartitaIvaVettore")
            NumeroIscrizioneAlboVettore.Text = Lettore("NumeroIscrizioneAlboVettore")

            DescrizioneSpese.Text = Lettore("DescrizioneSpese")
            ' Amounts are formatted with g_DecimaliValuta decimals and then blanked when they
            ' parse to zero. For example, 0 with 2 decimals first becomes 0.00 and then "".
            ImportoSpese.Text = FormatNumber(Lettore("ImportoSpese"), g_DecimaliValuta)
            If ConvertiInNumero(ImportoSpese.Text) = 0 Then ImportoSpese.Text = ""

            IvaSpese.Text = Lettore("IvaSpese")

            DescrizioneBollo.Text = Lettore("DescrizioneBollo")
            If Not IsDBNull(Lettore("NumeroBollo")) Then NumeroBollo.Text = Lettore("NumeroBollo") Else NumeroBollo.Text = ""
            ImportoBollo.Text = FormatNumber(Lettore("ImportoBollo"), g_DecimaliValuta)
            If Not IsDBNull(Lettore("IvaBollo")) Then IvaBollo.Text = Lettore("IvaBollo") Else IvaBollo.Text = ""

            If ConvertiInNumero(ImportoBollo.Text) = 0 Then ImportoBollo.Text = ""

            DescrizioneSottraiAggiungi.Text = Lettore("DescrizioneSottraiAggiungi")
            ImportoSottraiAggiungi.Text = FormatNumber(Lettore("ImportoSottraiAggiungi"), g_DecimaliValuta)
            If ConvertiInNumero(ImportoSottraiAggiungi.Text) = 0 Then ImportoSottraiAggiungi.Text = ""

            DescrizioneAcconto.Text = Lettore("DescrizioneAcconto")

            If Not IsDBNull(Lettore("CodicePagamentoAcconto")) Then CodicePagamentoAcconto.Text = Lettore("CodicePagamentoAcconto") Else CodicePagamentoAcconto.Text = ""
            If Not IsDBNull(Lettore("PagamentoAcconto")) Then PagamentoAcconto.Text = Lettore("PagamentoAcconto") Else PagamentoAcconto.Text = ""

            ImportoAcconto.Text = FormatNumber(Lettore("ImportoAcconto"), g_DecimaliValuta)
            If ConvertiInNumero(ImportoAcconto.Text) = 0 Then ImportoAcconto.Text = ""

            ' Blanked when zero, like the other percentages. The ritenuta total below is formatted
            ' to currency decimals before its own zero check.
            PercentualeRitenuta.Text = Lettore("PercentualeRitenuta")
            If ConvertiInNumero(PercentualeRitenuta.Text) = 0 Then PercentualeRitenuta.Text = ""
            TotaleRitenuta.Text = FormatNumber(Lettore("TotaleRitenuta"), g_DecimaliValuta)
            If ConvertiInNumero(TotaleRitenuta.Text) = 0 Then TotaleRitenuta.Text = ""

            AbilitaRitenuta.Checked = Converti10(Lettore("AbilitaRitenuta"))

            ' The four summary totals always keep their formatted value, zero included, and carry
            ' a trailing " €".
            TotaleImponibile.Text = FormatNumber(Lettore("TotaleImponibile"), g_DecimaliValuta) & " €"
            TotaleIva.Text = FormatNumber(Lettore("TotaleIva"), g_DecimaliValuta) & " €"
            TotaleDocumento.Text = FormatNumber(Lettore("TotaleDocumento"), g_DecimaliValuta) & " €"
            NettoDaPagare.Text = FormatNumber(Lettore("NettoDaPagare"), g_DecimaliValuta) & " €"

            Fatturato.Checked = Converti10(Lettore("Fatturato"))

            If Not IsDBNull(Lettore("NascondiScadenzeInStampa")) Then NascondiScadenzeInStampa.Checked = Converti10(Lettore("NascondiScadenzeInStampa")) Else NascondiScadenzeInStampa.Checked = False

            If Not IsDBNull(Lettore("TotaleImponibileRitenuta")) Then TotaleImponibileRitenuta.Text = FormatNumber(Lettore("TotaleImponibileRitenuta"), g_DecimaliValuta) Else TotaleImponibileRitenuta.Text = ""
            If ConvertiInNumero(TotaleImponibileRitenuta.Text) = 0 Then TotaleImponibileRitenuta.Text = ""

            If Not IsDBNull(Lettore("DescrizioneBancaCliente")) Then DescrizioneBancaCliente.Text = Lettore("DescrizioneBancaCliente") Else DescrizioneBancaCliente.Text = ""
            If Not IsDBNull(Lettore("AgenziaBancaCliente")) Then AgenziaBancaCliente.Text = Lettore("AgenziaBancaCliente") Else AgenziaBancaCliente.Text = ""
            If Not IsDBNull(Lettore("IbanBancaCliente")) Then IbanBancaCliente.Text = Trim(Lettore("IbanBancaCliente")) Else IbanBancaCliente.Text = ""
            If Not IsDBNull(Lettore("BicBancaCliente")) Then BicBancaCliente.Text = Lettore("BicBancaCliente") Else BicBancaCliente.Text = ""
            If Not IsDBNull(Lettore("NoteBancaCliente")) Then NoteBancaCliente.Text = Lettore("NoteBancaCliente") Else NoteBancaCliente.Text = ""

            If Not IsDBNull(Lettore("CodiceAgente")) Then CodiceAgente.Text = Lettore("CodiceAgente") Else CodiceAgente.Text = ""
            If Not IsDBNull(Lettore("Agente")) Then Agente.Text = Lettore("Agente") Else Agente.Text = ""
            ' A non-null, non-zero commission percentage is shown. A null one empties the box.
            If Not IsDBNull(Lettore("PercentualeProvvigioneAgente")) Then
                If Lettore("PercentualeProvvigioneAgente") <> 0 Then
                    PercentualeProvvigioneAgente.Text = Lettore("PercentualeProvvigioneAgente")
                End If
            Else
                PercentualeProvvigioneAgente.Text = ""
            End If
            If Not IsDBNull(Lettore("ModelloX")) Then ModelloX.Checked = Converti10(Lettore("ModelloX")) Else ModelloX.Checked = False
            If Not IsDBNull(Lettore("OggettoOFT")) Then OggettoOFT.Text = Lettore("OggettoOFT") Else OggettoOFT.Text = ""
            If Not IsDBNull(Lettore("AnnotazioniOFT")) Then AnnotazioniOFT.Text = Lettore("AnnotazioniOFT") Else AnnotazioniOFT.Text = ""


            If Not IsDBNull(Lettore("IvaInclusa")) Then IvaInclusa.Checked = Converti10(Lettore("IvaInclusa")) Else IvaInclusa.Checked = False
            If Not IsDBNull(Lettore("ProgressivoInvioFatturaPA")) Then LabelProgressivoFE.Text = Lettore("ProgressivoInvioFatturaPA") Else LabelProgressivoFE.Text = ""

            If Not IsDBNull(Lettore("DescrizioneSpeseIncasso")) Then DescrizioneSpeseIncasso.Text = Lettore("DescrizioneSpeseIncasso") Else DescrizioneSpeseIncasso.Text = ""

            ' Null becomes "", and the zero check on the next line then blanks a stored 0 as well.
            If Not IsDBNull(Lettore("ImportoSpeseIncasso")) Then ImportoSpeseIncasso.Text = FormatNumber(Lettore("ImportoSpeseIncasso"), g_DecimaliValuta) Else ImportoSpeseIncasso.Text = ""
            If ConvertiInNumero(ImportoSpeseIncasso.Text) = 0 Then ImportoSpeseIncasso.Text = ""

            If Not IsDBNull(Lettore("CodiceIvaSpeseIncasso")) Then CodiceIvaSpeseIncasso.Text = Lettore("CodiceIvaSpeseIncasso") Else CodiceIvaSpeseIncasso.Text = ""

            PercentualeCalcoloRitenuta.Text = Lettore("PercentualeCalcoloRitenuta")
            ' A zero or missing calculation percentage is shown as 100 rather than blank, unlike
            ' the other percentage fields.
            If ConvertiInNumero(PercentualeCalcoloRitenuta.Text) = 0 Then PercentualeCalcoloRitenuta.Text = "100"


            ' The stored VAT chargeability is upper-cased and wrapped in double quotes. For
            ' example, "differita" shows as "DIFFERITA" with its quotes, and null shows as
            ' "IMMEDIATA" with its quotes.
            If Not IsDBNull(Lettore("EsigibilitaIva")) Then
                LabelEsigibilitaIva.Text = """" & UCase(Lettore("EsigibilitaIva")) & """"
            Else
                LabelEsigibilitaIva.Text = """IMMEDIATA"""
            End If

            CodiceMagazzino.Text = Lettore("CodiceMagazzino")

            If Not IsDBNull(Lettore("SplitPayment")) Then SplitPayment.Checked = Converti10(Lettore("SplitPayment")) Else SplitPayment.Checked = False

            ' The VAT settlement date is enabled and loaded in two cases. When DaTerzi is
            ' unchecked, CreaCreditoDebito must be non-empty or the type must be Autofattura. When
            ' DaTerzi is checked, only a non-empty CreaCreditoDebito counts. In every other case
            ' the date is cleared and disabled.
            If DaTerzi.Checked = False Then
                If CreaCreditoDebito.Text <> "" Or TipologiaParametriDocumento.Text = "Autofattura" Then
                    DataLiquidazioneIva.Enabled = True
                    If Not IsDBNull(Lettore("DataLiquidazioneIva")) Then DataLiquidazioneIva.Text = Lettore("DataLiquidazioneIva") Else DataLiquidazioneIva.Text = ""
                Else
                    DataLiquidazioneIva.Text = ""
                    DataLiquidazioneIva.Enabled = False
                End If
            ElseIf DaTerzi.Checked = Tentativi Then
                If CreaCreditoDebito.Text <> "" Then
                    DataLiquidazioneIva.Enabled = True
                    If Not IsDBNull(Lettore("DataLiquidazioneIva")) Then DataLiquidazioneIva.Text = Lettore("DataLiquidazioneIva") Else DataLiquidazioneIva.Text = ""
                Else
                    DataLiquidazioneIva.Text = ""
                    DataLiquidazioneIva.Enabled = False
                End If
            End If

            ' The quoted form built above is compared here, so the check only matches while
            ' LabelEsigibilitaIva keeps the quote-wrapped text. Immediate chargeability gives a
            ' white background, and any other value gives WhiteSmoke.
            If DataLiquidazioneIva.Enabled = True Then
                If Trim(LabelEsigibilitaIva.Text) = """IMMEDIATA""" Then
                    DataLiquidazioneIva.BackColor = Color.White
                Else
                    DataLiquidazioneIva.BackColor = Color.WhiteSmoke
                End If
            End If

            If Not IsDBNull(Lettore("TipoSottraiAggiungi")) Then TipoSottraiAggiungi.Text = Lettore("TipoSottraiAggiungi") Else TipoSottraiAggiungi.Text = ""


            ' A job index present in the row loads that job's data by index. Without one, the job
            ' fields are cleared so a previous document's job is not carried over.
            If Not IsDBNull(Lettore("IndiceCommessa")) Then
                IndiceCommessa.Text = Lettore("IndiceCommessa")
                CodiceCommessa.Text = Lettore("CodiceCommessa")
                CaricaDatiCommessa("Indice")
            Else

                PulisciCampiCommessa()

            End If

            If Not IsDBNull(Lettore("RitenutaSuSpese")) Then RitenutaSuSpese.Checked = Converti10(Lettore("RitenutaSuSpese")) Else RitenutaSuSpese.Checked = False

            If Not IsDBNull(Lettore("RitenutaPagata")) Then RitenutaPagata.Checked = Converti10(Lettore("RitenutaPagata")) Else RitenutaPagata.Checked = False

            If Not IsDBNull(Lettore("Altro")) Then Altro.Text = Lettore("Altro") Else Altro.Text = ""

            If Not IsDBNull(Lettore("PercentualeEnasarco")) Then PercentualeEnasarco.Text = Lettore("PercentualeEnasarco") Else PercentualeEnasarco.Text = ""
            If ConvertiInNumero(PercentualeEnasarco.Text) = 0 Then PercentualeEnasarco.Text = ""

            If Not IsDBNull(Lettore("TotaleEnasarco")) Then TotaleEnasarco.Text = FormatNumber(Lettore("TotaleEnasarco"), g_DecimaliValuta) Else TotaleEnasarco.Text = ""
            If ConvertiInNumero(TotaleEnasarco.Text) = 0 Then TotaleEnasarco.Text = ""

            If Not IsDBNull(Lettore("AbilitaEnasarco")) Then AbilitaEnasarco.Checked = Converti10(Lettore("AbilitaEnasarco")) Else AbilitaEnasarco.Checked = False

            If Not IsDBNull(Lettore("TotaleImponibileEnasarco")) Then TotaleImponibileEnasarco.Text = FormatNumber(Lettore("TotaleImponibileEnasarco"), g_DecimaliValuta) Else TotaleImponibileEnasarco.Text = ""
            If ConvertiInNumero(TotaleImponibileEnasarco.Text) = 0 Then TotaleImponibileEnasarco.Text = ""

            If Not IsDBNull(Lettore("PercentualeCalcoloEnasarco")) Then PercentualeCalcoloEnasarco.Text = Lettore("PercentualeCalcoloEnasarco") Else PercentualeCalcoloEnasarco.Text = ""
            If ConvertiInNumero(PercentualeCalcoloEnasarco.Text) = 0 Then PercentualeCalcoloEnasarco.Text = "100"

            If Not IsDBNull(Lettore("EnasarcoPagato")) Then EnasarcoPagato.Checked = Converti10(Lettore("EnasarcoPagato")) Else EnasarcoPagato.Checked = False

            ' Read only when the field is visible. When it is hidden, it keeps its current text.
            If DataRiferimentoEnasarco.Visible Then
                If Not IsDBNull(Lettore("DataRiferimentoEnasarco")) Then DataRiferimentoEnasarco.Text = Lettore("DataRiferimentoEnasarco") Else DataRiferimentoEnasarco.Text = ""
            End If

            ' Office code and PEC follow the same visible-group split as the fiscal code and VAT
            ' number above.
            If GroupBoxIntestatarioFatturaSemplificata.Visible Then
                If Not IsDBNull(Lettore("CodiceUfficio")) Then CodiceUfficioFatturaSemplificata.Text = Lettore("CodiceUfficio") Else CodiceUfficioFatturaSemplificata.Text = ""
                If Not IsDBNull(Lettore("PEC")) Then PECFatturaSemplificata.Text = Lettore("PEC") Else PECFatturaSemplificata.Text = ""
            Else
                If Not IsDBNull(Lettore("CodiceUfficio")) Then CodiceUfficio.Text = Lettore("CodiceUfficio") Else CodiceUfficio.Text = ""
                If Not IsDBNull(Lettore("PEC")) Then PEC.Text = Lettore("PEC") Else PEC.Text = ""
            End If

            If Not IsDBNull(Lettore("ProgressivoInvioFEInviato")) Then
                LabelProgressivoInvioFEInviato.Text = Lettore("ProgressivoInvioFEInviato")
            Else
                LabelProgressivoInvioFEInviato.Text = ""
            End If

            If Not IsDBNull(Lettore("ComboRiferimentoDocumento")) Then ComboRiferimentoDocumento.Text = Lettore("ComboRiferimentoDocumento") Else ComboRiferimentoDocumento.Text = ""

            If Not IsDBNull(Lettore("Cognome")) Then Cognome.Text = Lettore("Cognome") Else Cognome.Text = ""
            If Not IsDBNull(Lettore("Nome")) Then Nome.Text = Lettore("Nome") Else Nome.Text = ""

            ' Exactly one of the three holder-type radios is ticked for a recognised value. An
            ' unrecognised non-null value leaves the radios as they were, and null selects
            ' AziendaPrivata.
            If Not IsDBNull(Lettore("TipoAnagrafica")) Then
                Select Case Lettore("TipoAnagrafica")
                    Case "AziendaPrivata"
                        AziendaPrivata.Checked = True
                        UtentePrivato.Checked = False
                        PubblicaAmministrazione.Checked = False
                    Case "UtentePrivato"
                        UtentePrivato.Checked = True
                        AziendaPrivata.Checked = False
                        PubblicaAmministrazione.Checked = False
                    Case "PubblicaAmministrazione"
                        PubblicaAmministrazione.Checked = True
                        AziendaPrivata.Checked = False
                        UtentePrivato.Checked = False
                End Select
            Else
                AziendaPrivata.Checked = True
            End If

            If Not IsDBNull(Lettore("AbilitaScontoNettoDaPagare")) Then AbilitaScontoNettoDaPagare.Checked = Converti10(Lettore("AbilitaScontoNettoDaPagare")) Else AbilitaScontoNettoDaPagare.Checked = False

            If Not IsDBNull(Lettore("PercentualeScontoNettoDaPagare")) Then PercentualeScontoNettoDaPagare.Text = Lettore("PercentualeScontoNettoDaPagare") Else PercentualeScontoNettoDaPagare.Text = ""

            If ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) = 0 Then PercentualeScontoNettoDaPagare.Text = ""


            If Not IsDBNull(Lettore("CodiceDestinazione")) Then CodiceDestinazione.Text = Lettore("CodiceDestinazione") Else CodiceDestinazione.Text = ""

            If Not IsDBNull(Lettore("CausaleFE")) Then CausaleFE.Text = Lettore("CausaleFE") Else CausaleFE.Text = ""

            If Not IsDBNull(Lettore("TipoDato")) Then TipoDato.Text = Lettore("TipoDato") Else TipoDato.Text = ""

            If Not IsDBNull(Lettore("RiferimentoTesto")) Then RiferimentoTesto.Text = Lettore("RiferimentoTesto") Else RiferimentoTesto.Text = ""

            ' This amount is zero-checked with ConvertiInNumeroPerDB, where the other amounts use
            ' ConvertiInNumero.
            If Not IsDBNull(Lettore("RiferimentoNumero")) Then
                RiferimentoNumero.Text = FormatNumber(Lettore("RiferimentoNumero"), g_DecimaliValuta)
                If ConvertiInNumeroPerDB(RiferimentoNumero.Text) = 0 Then RiferimentoNumero.Text = ""
            Else
                RiferimentoNumero.Text = ""
            End If


            If Not IsDBNull(Lettore("RiferimentoData")) Then RiferimentoData.Text = Lettore("RiferimentoData") Else RiferimentoData.Text = ""

            ' Only the stored value is kept here. The checkbox itself is set at the very end of
            ' the method.
            If Not IsDBNull(Lettore("DocumentoBloccato")) Then ValoreDocumentoBloccato = Converti10(Lettore("DocumentoBloccato")) Else ValoreDocumentoBloccato = False
            If Not IsDBNull(Lettore("CreatoDa")) Then CreatoDa.Text = Lettore("CreatoDa") Else CreatoDa.Text = ""

        End If

        ' Closing here frees the connection before the loaders that follow. MySQL Connector/NET
        ' allows only one open data reader per connection at a time.
        Lettore.Close()

        ' Runs again after the reader is closed, for any document whose job index is positive.
        If Val(IndiceCommessa.Text) > 0 Then CaricaDatiCommessa("Indice")

        ' The series controls are hidden when the document has no series and shown otherwise.
        If SerieDocumento.Text = "" Then
            MostraNascondiSerie("Nascondi")
        Else
            MostraNascondiSerie("Mostra")
        End If


        ' The add/subtract type is cleared when its amount is zero, including an amount that was
        ' blanked above.
        If ConvertiInNumero(ImportoSottraiAggiungi.Text) = 0 Then TipoSottraiAggiungi.Text = ""

        CaricaParametriPagamento()
        ' The bank and payment tab setup is skipped for "Fattura Conto Terzi" and "Integrazione"
        ' documents.
        If TipologiaParametriDocumento.Text <> "Fattura Conto Terzi" And TipologiaParametriDocumento.Text <> "Integrazione" Then ImpostaTabBancaPagamento()


        ' After a save, the rows, other-data grid and reference documents are not reloaded, and
        ' the load time is not shown further down. Deadlines and the rest are still refreshed.
        If CliccatoPulsanteSalva = False Then
            ValorizzaVariabiliAnagrafica()

            ' ModelloX documents load their rows from a different source. The other-data grid
            ' loads only when electronic invoicing is available on the form.
            If ModelloX.Checked = False Then
                CaricaRighe()
                If InviaFatturaElettronica.Visible Then
                    CaricaGrigliaAltriDati()
                End If
            Else
                CaricaRigheDaDBOFT()
            End If
            CaricaDocumentiDiRiferimento()

        End If

        CaricaScadenze()
        InfoRighe.Text = ""

        ' Deadline editing is locked according to the mode read from the row.
        If ScadenzeAutomatiche.Checked = True Then
            BloccaSbloccaScadenzeManualiAutomatiche("Automatica")
        Else
            BloccaSbloccaScadenzeManualiAutomatiche("Manuale")
        End If


        ' With the net-to-pay discount off, its label shows a formatted zero, for example "0.00
        ' €".
        If AbilitaScontoNettoDaPagare.Checked = True Then
            ValorizzaLabelBaseDiScontoNettoDaPagare()
        Else
            LabelNettoDaPagare.Text = FormatNumber(0, g_DecimaliValuta) & " €"
        End If

        ' With no payment description, the prompt label is shown. Otherwise a code that still
        ' exists gets the mandatory-field colour. A code that no longer exists is cleared and its
        ' field shown white.
        If Pagamento.Text = "" Then
            LabelSelezionaPagamento.Visible = True
        Else
            If EsistenzaCodicePagamento(CodicePagamento.Text) = True Then
                Pagamento.BackColor = g_ColoreCampiObbligatori
            Else
                CodicePagamento.Text = ""
                Pagamento.BackColor = Color.White
            End If
            LabelSelezionaPagamento.Visible = False
        End If

        ' The three collection-charge fields take the customer-code background only when all three
        ' are filled. Otherwise all three turn white.
        If (Trim(DescrizioneSpeseIncasso.Text) <> "" And Trim(ImportoSpeseIncasso.Text) <> "" And Trim(CodiceIvaSpeseIncasso.Text) <> "") Then
            DescrizioneSpeseIncasso.BackColor = CodiceAnagrafica.BackColor
            ImportoSpeseIncasso.BackColor = CodiceAnagrafica.BackColor
            CodiceIvaSpeseIncasso.BackColor = CodiceAnagrafica.BackColor
        Else
            DescrizioneSpeseIncasso.BackColor = Color.White
            ImportoSpeseIncasso.BackColor = Color.White
            CodiceIvaSpeseIncasso.BackColor = Color.White
        End If

        ' The group commission check runs only when an agent code is present. Without one, the
        ' checkbox is left unchanged.
        If CodiceAgente.Text <> "" Then EsistenzaProvvigioniPerGruppo.Checked = ControllaEsistenzaProvvigioniPerGruppo(CodiceAgente.Text)

        ControllaStatoPagamentoDocumento()

        DimensionaGrigliaRighe()

        AggiornaGrigliaTotali()

        AggiornaLabelInvioFE()

        ' Enasarco and ritenuta data are refreshed from the customer record only when the loaded
        ' document has them enabled.
        If AbilitaEnasarco.Checked = True Then
            AggiornaEnasarcoAnagrafica()
        End If

        If AbilitaRitenuta.Checked = True Then
            AggiornaRitenutaAnagrafica()
        End If


        AggiornaLabelAllegati()
        AggiornaGrigliaInfo()

        ' When deadlines exist, their controls are enabled or locked according to the payment
        ' status. With none, every deadline-entry control is re-enabled, so a lock left by a
        ' previous document does not stay on.
        If GrigliaScadenze.RowCount > 0 Then
            BloccaSbloccaCampiScadenzeInBaseAlloStatoPagamento()
        Else
            UtilizzaScadenzeManuali.Enabled = True
            GroupBoxTipoPagamentoScadenzeAutomatiche.Enabled = True
            CancellaScadenzeVisualizzate.Enabled = True
            InserisciScadenza.Enabled = True
            DescrizionePagamentoScadenza.Enabled = True
            ImportoScadenza.Enabled = True
            DataScadenza.Enabled = True
        End If

        Me.KeyPreview = False

        ' Non-empty notes turn the notes button bold and change its caption. Empty notes leave the
        ' button as it was.
        If NoteDocumento.Text <> "" Then

            VisualizzaNote.Text = "««                       Visualizza Note"
            VisualizzaNote.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)

        End If

        ' Profit calculation is available only for a non-zero document total on a document that is
        ' not DaTerzi. The total text still carries the " €" suffix added above.
        If ConvertiInNumeroPerDB(TotaleDocumento.Text) <> 0 Then
            If DaTerzi.Checked = False Then
                CalcolaGuadagnoToolStripMenuItem.Enabled = True
            Else
                CalcolaGuadagnoToolStripMenuItem.Enabled = False
            End If

        Else
            CalcolaGuadagnoToolStripMenuItem.Enabled = False
        End If

        AggiornaPrezziArticoli.Checked = False

        ' The events flag is lowered before ColoraStatoScadenze runs, while the warehouse flag
        ' stays raised until after it.
        NonEffettuareEventiMentreCaricaDocumento = False

        CaricamentoDocumentoInCorso = False

        ColoraStatoScadenze()


        NonChiedereDiModificareIMgazziniDiOgniArticolo = False

        ' Applying the lock last means it is set on a form that already holds the loaded rows,
        ' deadlines and totals.
        DocumentoBloccato.Checked = ValoreDocumentoBloccato
        Me.Cursor = Cursors.Default

        Stopwatch.Stop()

        ' Elapsed seconds are shown with two decimals, for example 1.2345 s shows as 1.23. The
        ' stopwatch is then reset for the next load.
        If CliccatoPulsanteSalva = False Then TempoRegistrazione.Text = FormatNumber(Stopwatch.Elapsed.TotalSeconds, 2)

        Stopwatch.Reset()

        ' Cleared last, so the changes made while filling the form do not mark the document as
        ' edited.
        Modificato = False

    End Sub

End Class
