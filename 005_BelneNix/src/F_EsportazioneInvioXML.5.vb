' Loads one row of TabellaDocumenti, chosen by its index, into this form's controls, and then
' derives the electronic-invoice header fields from it. CaricaDocumento reads the row through a
' MySqlDataReader on the shared ConnessioneDB. It turns NULL columns into empty text or unchecked
' boxes, and zero amounts into blanks. After the reader is closed, it calls
' CaricaParametriDocumento and normalizes the VAT number, country and office code. It then picks
' the transmission format from the customer-type radio buttons and loads each grid through the
' Aggiorna* methods for the same index. ControllaErrori runs last, once every field is filled.
Imports MySql.Data.MySqlClient

Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the whole form for the document whose indice equals IndiceTMP. If no row matches, it
    ''' calls NuovoDocumento and closes the form instead of filling the fields.
    ''' </summary>
    Public Sub CaricaDocumento(ByVal IndiceTMP As Long)
        Dim Comando As New MySqlCommand
        ' The Long index is placed straight into the query text, so 42 gives "select * from
        ' TabellaDocumenti where indice = 42". The text is also kept in the shared g_Comando.
        g_Comando = " select * from TabellaDocumenti where indice = " & IndiceTMP & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' The reader holds ConnessioneDB until it is closed. With MySql.Data only one open reader
        ' per connection is allowed, so it must be closed before any other query runs on the same
        ' connection.
        Dim RDSource As MySqlDataReader = Comando.ExecuteReader
        If RDSource.HasRows = True Then
            ' Only the first matching row is read. Any further rows are ignored.
            RDSource.Read()
            ' Columns read without an IsDBNull guard, like this one, must be non-null in the row,
            ' because assigning DBNull to a Text property throws an invalid-cast exception.
            TipoDocumento.Text = RDSource("TipoDocumento")
            CodiceDocumento.Text = RDSource("CodiceDocumento")
            NumeroDocumento.Text = RDSource("NumeroDocumento")
            DataDocumento.Text = RDSource("DataDocumento")
            SerieDocumento.Text = RDSource("SerieDocumento")
            Riferimento.Text = RDSource("Riferimento")
            If IsDBNull(RDSource("DataRiferimento")) = False Then
                DataRiferimento.Text = RDSource("DataRiferimento")
            Else
                DataRiferimento.Text = ""
            End If
            If IsDBNull(RDSource("NumeroRiferimento")) = False Then
                NumeroRiferimento.Text = RDSource("NumeroRiferimento")
            Else
                NumeroRiferimento.Text = ""
            End If
            IndiceAnagrafica.Text = RDSource("IndiceAnagrafica")
            CodiceAnagrafica.Text = RDSource("CodiceAnagrafica")
            RagioneSociale.Text = RDSource("RagioneSociale")
            Indirizzo.Text = RDSource("Indirizzo")
            Cap.Text = RDSource("Cap")
            Comune.Text = RDSource("Comune")
            Provincia.Text = RDSource("Provincia")
            CodiceFiscale.Text = RDSource("CodiceFiscale")
            PartitaIva.Text = RDSource("PartitaIva")
            ' Stato is trimmed so the "Italia"/"Italy" comparison made after loading is not
            ' defeated by padding.
            Stato.Text = Trim(RDSource("Stato"))
            CodiceBanca.Text = RDSource("CodiceBanca")
            Banca.Text = RDSource("Banca")
            Agenzia.Text = RDSource("Agenzia")
            ' The IBAN is trimmed so stray surrounding spaces from the column are not carried into
            ' the field.
            Iban.Text = Trim(RDSource("Iban"))
            Bic.Text = RDSource("Bic")
            CodicePagamento.Text = RDSource("CodicePagamento")
            Pagamento.Text = RDSource("Pagamento")
            ' Converti10 turns the stored flag into the Boolean that the check box needs. The same
            ' call is used for every flag column below.
            ScadenzeAutomatiche.Checked = Converti10(RDSource("ScadenzeAutomatiche"))
            ScadenzeManuali.Checked = Converti10(RDSource("ScadenzeManuali"))
            RagioneSocialeDestinazione.Text = RDSource("RagioneSocialeDestinazione")
            IndirizzoDestinazione.Text = RDSource("IndirizzoDestinazione")
            CapDestinazione.Text = RDSource("CapDestinazione")
            ComuneDestinazione.Text = RDSource("ComuneDestinazione")
            ProvinciaDestinazione.Text = RDSource("ProvinciaDestinazione")
            StatoDestinazione.Text = RDSource("StatoDestinazione")
            DescrizioneSpese.Text = RDSource("DescrizioneSpese")
            ' Amounts are formatted with g_DecimaliValuta decimals. With 2 decimals, 12.5 shows as
            ' 12.50 in the current culture's separator. A stored 0 becomes 0.00, ConvertiInNumero
            ' reads it back as 0, and the field is blanked so empty and zero look the same.
            ImportoSpese.Text = FormatNumber(RDSource("ImportoSpese"), g_DecimaliValuta)
            If ConvertiInNumero(ImportoSpese.Text) = 0 Then
                ImportoSpese.Text = ""
            End If
            IvaSpese.Text = RDSource("IvaSpese")
            DescrizioneBollo.Text = RDSource("DescrizioneBollo")
            If IsDBNull(RDSource("NumeroBollo")) = False Then
                NumeroBollo.Text = RDSource("NumeroBollo")
            Else
                NumeroBollo.Text = ""
            End If
            ' ImportoBollo is formatted before IvaBollo is read, and its zero check comes only
            ' afterwards. The order does not matter because each field is set independently.
            ImportoBollo.Text = FormatNumber(RDSource("ImportoBollo"), g_DecimaliValuta)
            If IsDBNull(RDSource("IvaBollo")) = False Then
                IvaBollo.Text = RDSource("IvaBollo")
            Else
                IvaBollo.Text = ""
            End If
            If ConvertiInNumero(ImportoBollo.Text) = 0 Then
                ImportoBollo.Text = ""
            End If
            DescrizioneSottraiAggiungi.Text = RDSource("DescrizioneSottraiAggiungi")
            ImportoSottraiAggiungi.Text = FormatNumber(RDSource("ImportoSottraiAggiungi"), g_DecimaliValuta)
            If ConvertiInNumero(ImportoSottraiAggiungi.Text) = 0 Then
                ImportoSottraiAggiungi.Text = ""
            End If
            DescrizioneAcconto.Text = RDSource("DescrizioneAcconto")
            If IsDBNull(RDSource("CodicePagamentoAcconto")) = False Then
                CodicePagamentoAcconto.Text = RDSource("CodicePagamentoAcconto")
            Else
                CodicePagamentoAcconto.Text = ""
            End If
            If IsDBNull(RDSource("PagamentoAcconto")) = False Then
                PagamentoAcconto.Text = RDSource("PagamentoAcconto")
            Else
                PagamentoAcconto.Text = ""
            End If
            ImportoAcconto.Text = FormatNumber(RDSource("ImportoAcconto"), g_DecimaliValuta)
            If ConvertiInNumero(ImportoAcconto.Text) = 0 Then
                ImportoAcconto.Text = ""
            End If
            ' Zero percentages are shown as blank rather than 0, matching how zero amounts are
            ' treated.
            PercentualeRitenuta.Text = RDSource("PercentualeRitenuta")
            If ConvertiInNumero(PercentualeRitenuta.Text) = 0 Then
                PercentualeRitenuta.Text = ""
            End If
            TotaleRitenuta.Text = FormatNumber(RDSource("TotaleRitenuta"), g_DecimaliValuta)
            If ConvertiInNumero(TotaleRitenuta.Text) = 0 Then
                TotaleRitenuta.Text = ""
            End If
            AbilitaRitenuta.Checked = Converti10(RDSource("AbilitaRitenuta"))
            ' The four totals are always shown with a euro sign, even when zero, unlike the
            ' optional amounts above, which are blanked.
            TotaleImponibile.Text = FormatNumber(RDSource("TotaleImponibile"), g_DecimaliValuta) & " €"
            TotaleIva.Text = FormatNumber(RDSource("TotaleIva"), g_DecimaliValuta) & " €"
            TotaleDocumento.Text = FormatNumber(RDSource("TotaleDocumento"), g_DecimaliValuta) & " €"
            NettoDaPagare.Text = FormatNumber(RDSource("NettoDaPagare"), g_DecimaliValuta) & " €"
            ' A NULL here becomes empty text. ConvertiInNumero is then applied to that empty text
            ' in the next check, and the field stays empty whichever way that check goes.
            If IsDBNull(RDSource("TotaleImponibileRitenuta")) = False Then
                TotaleImponibileRitenuta.Text = FormatNumber(RDSource("TotaleImponibileRitenuta"), g_DecimaliValuta)
            Else
                TotaleImponibileRitenuta.Text = ""
            End If
            If ConvertiInNumero(TotaleImponibileRitenuta.Text) = 0 Then
                TotaleImponibileRitenuta.Text = ""
            End If
            If IsDBNull(RDSource("DescrizioneBancaCliente")) = False Then
                DescrizioneBancaCliente.Text = RDSource("DescrizioneBancaCliente")
            Else
                DescrizioneBancaCliente.Text = ""
            End If
            If IsDBNull(RDSource("AgenziaBancaCliente")) = False Then
                AgenziaBancaCliente.Text = RDSource("AgenziaBancaCliente")
            Else
                AgenziaBancaCliente.Text = ""
            End If
            If IsDBNull(RDSource("IbanBancaCliente")) = False Then
                IbanBancaCliente.Text = Trim(RDSource("IbanBancaCliente"))
            Else
                IbanBancaCliente.Text = ""
            End If
            If IsDBNull(RDSource("BicBancaCliente")) = False Then
                BicBancaCliente.Text = RDSource("BicBancaCliente")
            Else
                BicBancaCliente.Text = ""
            End If
            If IsDBNull(RDSource("NoteBancaCliente")) = False Then
                NoteBancaCliente.Text = RDSource("NoteBancaCliente")
            Else
                NoteBancaCliente.Text = ""
            End If
            If IsDBNull(RDSource("IvaInclusa")) = False Then
                IvaInclusa.Checked = Converti10(RDSource("IvaInclusa"))
            Else
                IvaInclusa.Checked = False
            End If
            ' The stored sending progressive goes into LabelProgressivoFE. Later it is copied into
            ' both the transmission progressive and the third block of the file name.
            If IsDBNull(RDSource("ProgressivoInvioFatturaPA")) = False Then
                LabelProgressivoFE.Text = RDSource("ProgressivoInvioFatturaPA")
            Else
                LabelProgressivoFE.Text = ""
            End If
            If IsDBNull(RDSource("DescrizioneSpeseIncasso")) = False Then
                DescrizioneSpeseIncasso.Text = RDSource("DescrizioneSpeseIncasso")
            Else
                DescrizioneSpeseIncasso.Text = ""
            End If
            If IsDBNull(RDSource("ImportoSpeseIncasso")) = False Then
                ImportoSpeseIncasso.Text = FormatNumber(RDSource("ImportoSpeseIncasso"), g_DecimaliValuta)
            Else
                ImportoSpeseIncasso.Text = ""
            End If
            If ConvertiInNumero(ImportoSpeseIncasso.Text) = 0 Then
                ImportoSpeseIncasso.Text = ""
            End If
            If IsDBNull(RDSource("CodiceIvaSpeseIncasso")) = False Then
                CodiceIvaSpeseIncasso.Text = RDSource("CodiceIvaSpeseIncasso")
            Else
                CodiceIvaSpeseIncasso.Text = ""
            End If
            ' Unlike the other percentages, a zero calculation base does not blank the field but
            ' defaults to "100". So a stored 0 shows as 100, meaning the full base.
            PercentualeCalcoloRitenuta.Text = RDSource("PercentualeCalcoloRitenuta")
            If ConvertiInNumero(PercentualeCalcoloRitenuta.Text) = 0 Then
                PercentualeCalcoloRitenuta.Text = "100"
            End If
            If IsDBNull(RDSource("EsigibilitaIva")) = False Then
                ' The value is uppercased and wrapped in literal double quotes, so "immediata"
                ' becomes "IMMEDIATA" with its quotes. A NULL falls back to the same quoted
                ' IMMEDIATA text.
                EsigibilitaIva.Text = """" & UCase(RDSource("EsigibilitaIva")) & """"
            Else
                EsigibilitaIva.Text = """IMMEDIATA"""
            End If
            If IsDBNull(RDSource("SplitPayment")) = False Then
                SplitPayment.Checked = Converti10(RDSource("SplitPayment"))
            Else
                SplitPayment.Checked = False
            End If
            If IsDBNull(RDSource("RiBaPagamentoManuale")) = False Then
                RiBaPagamentoManuale.Checked = Converti10(RDSource("RiBaPagamentoManuale"))
            Else
                RiBaPagamentoManuale.Checked = False
            End If
            If IsDBNull(RDSource("BonificoPagamentoManuale")) = False Then
                BonificoPagamentoManuale.Checked = Converti10(RDSource("BonificoPagamentoManuale"))
            Else
                BonificoPagamentoManuale.Checked = False
            End If
            If IsDBNull(RDSource("TipoSottraiAggiungi")) = False Then
                TipoSottraiAggiungi.Text = RDSource("TipoSottraiAggiungi")
            Else
                TipoSottraiAggiungi.Text = ""
            End If
            If IsDBNull(RDSource("RitenutaSuSpese")) = False Then
                RitenutaSuSpese.Checked = Converti10(RDSource("RitenutaSuSpese"))
            Else
                RitenutaSuSpese.Checked = False
            End If
            If IsDBNull(RDSource("Altro")) = False Then
                Altro.Text = RDSource("Altro")
            Else
                Altro.Text = ""
            End If
            If IsDBNull(RDSource("PercentualeEnasarco")) = False Then
                PercentualeEnasarco.Text = RDSource("PercentualeEnasarco")
            Else
                PercentualeEnasarco.Text = ""
            End If
            If ConvertiInNumero(PercentualeEnasarco.Text) = 0 Then
                PercentualeEnasarco.Text = ""
            End If
            If IsDBNull(RDSource("TotaleEnasarco")) = False Then
                TotaleEnasarco.Text = FormatNumber(RDSource("TotaleEnasarco"), g_DecimaliValuta)
            Else
                TotaleEnasarco.Text = ""
            End If
            If ConvertiInNumero(TotaleEnasarco.Text) = 0 Then
                TotaleEnasarco.Text = ""
            End If
            If IsDBNull(RDSource("AbilitaEnasarco")) = False Then
                AbilitaEnasarco.Checked = Converti10(RDSource("AbilitaEnasarco"))
            Else
                AbilitaEnasarco.Checked = False
            End If
            If IsDBNull(RDSource("TotaleImponibileEnasarco")) = False Then
                TotaleImponibileEnasarco.Text = FormatNumber(RDSource("TotaleImponibileEnasarco"), g_DecimaliValuta)
            Else
                TotaleImponibileEnasarco.Text = ""
            End If
            If ConvertiInNumero(TotaleImponibileEnasarco.Text) = 0 Then
                TotaleImponibileEnasarco.Text = ""
            End If
            If IsDBNull(RDSource("PercentualeCalcoloEnasarco")) = False Then
                PercentualeCalcoloEnasarco.Text = RDSource("PercentualeCalcoloEnasarco")
            Else
                PercentualeCalcoloEnasarco.Text = ""
            End If
            ' This follows the same rule as the withholding calculation base: a zero or missing
            ' Enasarco calculation percentage is shown as "100".
            If ConvertiInNumero(PercentualeCalcoloEnasarco.Text) = 0 Then
                PercentualeCalcoloEnasarco.Text = "100"
            End If
            ' This date is only loaded while its control is visible. When hidden, the field keeps
            ' whatever text it had before.
            If DataRiferimentoEnasarco.Visible = True Then
                If IsDBNull(RDSource("DataRiferimentoEnasarco")) = False Then
                    DataRiferimentoEnasarco.Text = RDSource("DataRiferimentoEnasarco")
                Else
                    DataRiferimentoEnasarco.Text = ""
                End If
            End If
            If IsDBNull(RDSource("CodiceUfficio")) = False Then
                CodiceUfficio.Text = RDSource("CodiceUfficio")
            Else
                CodiceUfficio.Text = ""
            End If
            If IsDBNull(RDSource("PEC")) = False Then
                PEC.Text = RDSource("PEC")
            Else
                PEC.Text = ""
            End If
            If IsDBNull(RDSource("ProgressivoInvioFEInviato")) = False Then
                LabelProgressivoInvioFEInviato.Text = RDSource("ProgressivoInvioFEInviato")
            Else
                LabelProgressivoInvioFEInviato.Text = ""
            End If
            If IsDBNull(RDSource("Cognome")) = False Then
                Cognome.Text = RDSource("Cognome")
            Else
                Cognome.Text = ""
            End If
            If IsDBNull(RDSource("Nome")) = False Then
                Nome.Text = RDSource("Nome")
            Else
                Nome.Text = ""
            End If
            If IsDBNull(RDSource("TipoAnagrafica")) = False Then
                ' Exactly one of the three customer-type radio buttons is set from the stored
                ' text. An unrecognized value leaves all three as they were, and a NULL checks
                ' AziendaPrivata.
                Select Case RDSource("TipoAnagrafica")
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
            If IsDBNull(RDSource("AbilitaScontoNettoDaPagare")) = False Then
                AbilitaScontoNettoDaPagare.Checked = Converti10(RDSource("AbilitaScontoNettoDaPagare"))
            Else
                AbilitaScontoNettoDaPagare.Checked = False
            End If
            If IsDBNull(RDSource("PercentualeScontoNettoDaPagare")) = False Then
                PercentualeScontoNettoDaPagare.Text = RDSource("PercentualeScontoNettoDaPagare")
            Else
                PercentualeScontoNettoDaPagare.Text = ""
            End If
            If ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) = 0 Then
                PercentualeScontoNettoDaPagare.Text = ""
            End If
            If IsDBNull(RDSource("CodiceDestinazione")) = False Then
                CodiceDestinazione.Text = RDSource("CodiceDestinazione")
            Else
                CodiceDestinazione.Text = ""
            End If
            If IsDBNull(RDSource("CausaleFE")) = False Then
                CausaleDocumento.Text = RDSource("CausaleFE")
            Else
                CausaleDocumento.Text = ""
            End If
            If IsDBNull(RDSource("TipoDato")) = False Then
                TipoDato.Text = RDSource("TipoDato")
            Else
                TipoDato.Text = ""
            End If
            If IsDBNull(RDSource("RiferimentoTesto")) = False Then
                RiferimentoTesto.Text = RDSource("RiferimentoTesto")
            Else
                RiferimentoTesto.Text = ""
            End If
            If IsDBNull(RDSource("RiferimentoNumero")) = False Then
                ' Here the zero test uses ConvertiInNumeroPerDB instead of ConvertiInNumero. A
                ' formatted 0 still empties the field, as it does for the other amounts.
                RiferimentoNumero.Text = FormatNumber(RDSource("RiferimentoNumero"), g_DecimaliValuta)
                If ConvertiInNumeroPerDB(RiferimentoNumero.Text) = 0 Then
                    RiferimentoNumero.Text = ""
                End If
            Else
                RiferimentoNumero.Text = ""
            End If
            If IsDBNull(RDSource("RiferimentoData")) = False Then
                RiferimentoData.Text = RDSource("RiferimentoData")
            Else
                RiferimentoData.Text = ""
            End If
            ' The transport fields below read TrasportoAMezzoDi, OraInizioTrasporto, Causale,
            ' Aspetto, Colli, Peso and the carrier and vehicle columns without NULL guards. Those
            ' columns must hold values in the row.
            TrasportoAMezzoDi.Text = RDSource("TrasportoAMezzoDi")
            If IsDBNull(RDSource("DataInizioTrasporto")) = False Then
                DataInizioTrasporto.Text = RDSource("DataInizioTrasporto")
            Else
                DataInizioTrasporto.Text = ""
            End If
            OraInizioTrasporto.Text = RDSource("OraInizioTrasporto")
            Causale.Text = RDSource("Causale")
            If IsDBNull(RDSource("Porto")) = False Then
                Porto.Text = RDSource("Porto")
            Else
                Porto.Text = ""
            End If
            Aspetto.Text = RDSource("Aspetto")
            Colli.Text = RDSource("Colli")
            ' A zero package count or weight is blanked, the same way as zero amounts.
            If ConvertiInNumero(Colli.Text) = 0 Then
                Colli.Text = ""
            End If
            Peso.Text = RDSource("Peso")
            If ConvertiInNumero(Peso.Text) = 0 Then
                Peso.Text = ""
            End If
            If IsDBNull(RDSource("UMPeso")) = False Then
                UMPeso.Text = RDSource("UMPeso")
            Else
                UMPeso.Text = ""
            End If
            CodiceAutomezzo.Text = RDSource("CodiceAutomezzo")
            DescrizioneAutomezzo.Text = RDSource("DescrizioneAutomezzo")
            Modello.Text = RDSource("Modello")
            Targa.Text = RDSource("Targa")
            Proprietario.Text = RDSource("Proprietario")
            IndiceVettore.Text = RDSource("IndiceVettore")
            CodiceVettore.Text = RDSource("CodiceVettore")
            RagioneSocialeVettore.Text = RDSource("RagioneSocialeVettore")
            IndirizzoVettore.Text = RDSource("IndirizzoVettore")
            CapVettore.Text = RDSource("CapVettore")
            ComuneVettore.Text = RDSource("ComuneVettore")
            ProvinciaVettore.Text = RDSource("ProvinciaVettore")
            PartitaIvaVettore.Text = RDSource("PartitaIvaVettore")
            NumeroIscrizioneAlboVettore.Text = RDSource("NumeroIscrizioneAlboVettore")
            If IsDBNull(RDSource("ModelloX")) = False Then
                ModelloX.Checked = Converti10(RDSource("ModelloX"))
            Else
                ModelloX.Checked = False
            End If
        Else
            ' With no matching row, the reader is closed before NuovoDocumento runs. Me.Close only
            ' asks the form to close, so the statements after End If still execute.
            RDSource.Close()
            NuovoDocumento()
            Me.Close()
        End If
        ' The reader is closed before CaricaParametriDocumento and the grid loaders, so they can
        ' run their own queries on ConnessioneDB.
        RDSource.Close()
        CaricaParametriDocumento()
        ' A leading country prefix is removed case-insensitively. For example, "it12345678901"
        ' becomes "12345678901", keeping characters 3 through the end.
        If UCase(Mid(PartitaIva.Text, 1, 2)) = "IT" Then
            PartitaIva.Text = Mid(PartitaIva.Text, 3, Len(PartitaIva.Text) - 2)
        End If
        ' Stato is normalized before the office-code check that follows, because that check
        ' depends on Stato being "IT". An empty country counts as Italy unless the office code is
        ' already "XXXXXXX".
        If UCase(Stato.Text) = UCase("Italia") Or UCase(Stato.Text) = UCase("Italy") Or (Stato.Text = "" And CodiceUfficio.Text <> "XXXXXXX") Then
            Stato.Text = "IT"
        End If
        ' A foreign customer without an office code gets the seven-X code. For example, Stato
        ' "FRANCIA" with an empty CodiceUfficio becomes "XXXXXXX", and the next block then sets
        ' both postal codes to 00000.
        If CodiceUfficio.Text = "" And Stato.Text <> "IT" Then
            CodiceUfficio.Text = "XXXXXXX"
        End If
        ' Whenever the seven-X code is present, whether stored or just assigned, both the customer
        ' and the destination postal codes are overwritten with "00000".
        If CodiceUfficio.Text = "XXXXXXX" Then
            Cap.Text = "00000"
            CapDestinazione.Text = "00000"
        End If
        ' The file-name blocks are the country "IT", the uppercased fiscal code from the
        ' configuration, and the document's sending progressive.
        NomeFileBlocco01.Text = "IT"
        NomeFileBlocco02.Text = UCase(g_CodiceFiscaleInseritoInConfigurazioni)
        ProgressivoInvioTrasmissione.Text = LabelProgressivoFE.Text
        NomeFileBlocco03.Text = LabelProgressivoFE.Text
        IDPaeseTrasmittente.Text = "IT"
        IDCodiceTrasmittente.Text = UCase(g_CodiceFiscaleInseritoInConfigurazioni)
        TipoDocumentoFE.Text = TipoDocumentoFatturaElettronica.Text
        ' Public administration uses FPA12, a 6-character recipient code and no PEC. The same
        ' CodiceUfficio value feeds the recipient code in every branch, and MaxLength only limits
        ' later typing in that field.
        If PubblicaAmministrazione.Checked = True Then
            FormatoTrasmissione.Text = "FPA12"
            CodiceDestinatarioTrasmissione.MaxLength = 6
            CodiceDestinatarioTrasmissione.Text = CodiceUfficio.Text
            PECDestinatario.Text = ""
        End If
        ' Private companies and private users share FPR12, a 7-character recipient code and the
        ' customer's PEC.
        If AziendaPrivata.Checked = True Or UtentePrivato.Checked = True Then
            FormatoTrasmissione.Text = "FPR12"
            CodiceDestinatarioTrasmissione.MaxLength = 7
            CodiceDestinatarioTrasmissione.Text = CodiceUfficio.Text
            PECDestinatario.Text = PEC.Text
        End If
        ' This test runs after the customer-type tests, so a checked FatturaSemplificata overrides
        ' either of them with FSM10. If no branch matches, the format, recipient code and PEC keep
        ' their previous values.
        If FatturaSemplificata.Checked = True Then
            FormatoTrasmissione.Text = "FSM10"
            CodiceDestinatarioTrasmissione.MaxLength = 7
            CodiceDestinatarioTrasmissione.Text = CodiceUfficio.Text
            PECDestinatario.Text = PEC.Text
        End If
        ' A simplified invoice forces descriptive rows off and disables both that option and
        ' GroupBox8. Otherwise both are re-enabled.
        If FatturaSemplificata.Checked = True Then
            EsportaRigheDescrittive.Checked = False
            EsportaRigheDescrittive.Enabled = False
            GroupBox8.Enabled = False
        Else
            EsportaRigheDescrittive.Enabled = True
            GroupBox8.Enabled = True
        End If
        ' When g_InviaEsportaFattura is non-empty, the saved setting decides whether descriptive
        ' rows are exported. Otherwise the value comes from F_Documenti. This assignment comes
        ' after the simplified-invoice block, so it can check the box even while it is disabled.
        If g_InviaEsportaFattura <> "" Then
            EsportaRigheDescrittive.Checked = Converti10(LeggiVarInteger("F_EsportazioneXML_EsportaRigheDescrittive"))
        Else
            EsportaRigheDescrittive.Checked = F_Documenti.EsportaInXMLRigheDescrittive
        End If
        If CodiceAnagrafica.Text <> "" Then
            ' The item-code label is saved per customer under a key ending in the customer code.
            ' Code "C001", for example, uses the key
            ' F_EsportazioneXML_EtichettaCodiceArticoloCliente_C001.
            EtichettaCodiceArticoloCliente.Text = LeggiVarString("F_EsportazioneXML_EtichettaCodiceArticoloCliente_" + CodiceAnagrafica.Text)
        End If
        ' With no customer code or no saved label, the label defaults to "CodArt".
        If EtichettaCodiceArticoloCliente.Text = "" Then
            EtichettaCodiceArticoloCliente.Text = "CodArt"
        End If
        ' The customer's email is looked up by CodiceAnagrafica and passed through
        ' PulisciStringaDaCaratteriSpeciali before it fills the field.
        EmailPresaVisione.Text = PulisciStringaDaCaratteriSpeciali(TrovaEmailAnagrafica(CodiceAnagrafica.Text))
        CaricaDatiVariAnagrafica()
        ' Every grid is reloaded for the same IndiceTMP. The later reference checks read
        ' GrigliaRiferimenti and GrigliaRiferimentiDocumenti after these calls.
        AggiornaGrigliaRighe(IndiceTMP)
        AggiornaDocumentiDiRiferimento(IndiceTMP)
        AggiornaGrigliaAltriDati(IndiceTMP)
        AggiornaScadenze(IndiceTMP)
        AggiornaGrigliaIva(IndiceTMP)
        AggiornaGrigliaRiferimentiDocumenti(IndiceTMP)
        AggiornaGrigliaCollegamentiRigheRiferimentiDocumenti(IndiceTMP)
        ' Both third-party and integration invoices disable GroupBox18, enable RegimeFiscale and
        ' load their extra data. Only third-party invoices also disable GroupBox7 and GroupBox8.
        If FatturaContoTerzi.Checked = True Or FatturaIntegrazione.Checked = True Then
            If FatturaContoTerzi.Checked = True Then
                GroupBox7.Enabled = False
                GroupBox8.Enabled = False
            Else
                GroupBox7.Enabled = True
                GroupBox8.Enabled = True
            End If
            GroupBox18.Enabled = False
            RegimeFiscale.Enabled = True
            CaricaDatiFatturaContoTerzi_Integrazione()
        Else
            GroupBox7.Enabled = True
            GroupBox8.Enabled = True
            GroupBox18.Enabled = True
            RegimeFiscale.Enabled = False
            ' An invoice reference is inserted automatically only when all of these hold: the
            ' document is not from a third party, CreaDebito is checked, there are no document
            ' references yet, GrigliaRiferimenti has exactly one row whose fourth column contains
            ' FATTURA, and the document type contains NOTA DI CREDITO. All of these comparisons
            ' are case-insensitive.
            If DocumentoDaTerzi.Checked = False And CreaDebito.Checked = True Then
                If GrigliaRiferimentiDocumenti.RowCount = 0 Then
                    If GrigliaRiferimenti.RowCount = 1 Then
                        If UCase(GrigliaRiferimenti.Rows(0).Cells(3).FormattedValue).ToString.Contains("FATTURA") And UCase(TipoDocumento.Text).Contains("NOTA DI CREDITO") Then
                            InserisciRiferimentoFatturaSeNotaDiCredito()
                        End If
                    End If
                End If
            End If
            ' The DDT import button is highlighted and enabled when the first row whose fourth
            ' column reads DDT or D.D.T. is found. The loop stops at that first match.
            If GrigliaRiferimenti.RowCount > 0 And GrigliaRiferimentiDocumenti.RowCount = 0 Then
                For Riga = 0 To GrigliaRiferimenti.RowCount - 1
                    If UCase(GrigliaRiferimenti.Rows(Riga).Cells(3).FormattedValue) = "DDT" Or UCase(GrigliaRiferimenti.Rows(Riga).Cells(3).FormattedValue) = "D.D.T." Then
                        ImportaDDT.Enabled = True
                        ImportaDDT.Font = New Font("Arial", 9, FontStyle.Bold)
                        ImportaDDT.Text = "Importa rif. DDT da fattura"
                        Exit For
                    End If
                Next
            End If
        End If
        ' The label shows DenominazioneCedente in parentheses, as that field stands after the
        ' loading calls above.
        LabelRegimeFiscale.Text = "(" & DenominazioneCedente.Text & ")"
        ' With the net-payable discount off, the base label is reset to a formatted zero. With 2
        ' decimals this gives 0.00 followed by a euro sign.
        If AbilitaScontoNettoDaPagare.Checked = True Then
            ValorizzaLabelBaseDiScontoNettoDaPagare()
        Else
            LabelNettoDaPagare.Text = FormatNumber(0, g_DecimaliValuta) & " €"
        End If
        ' ControllaErrori runs last, so it checks the fully loaded and normalized fields and
        ' grids.
        ControllaErrori()
    End Sub
End Class
