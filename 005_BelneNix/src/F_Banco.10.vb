Imports MySql.Data.MySqlClient

Partial Public Class F_Banco
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"


#End Region

    Public Sub CreaDocumento()

        Dim Comando As New MySqlCommand
        Dim CodiceRigaDocumento, DescrizioneRigaDocumento, UmRigaDocumento, LottoTMPRigaDocumento, ScadenzaLottoTMPRigaDocumento As String
        Dim QtaRigaDocumento, PrezzoUnitarioRigaDocumento As Double
        Dim Riscontro As Boolean
        Dim IndiceRigaDocumento As Integer
        Dim CodiceIvaRigaDocumento As String
        Dim ValoreIvaRigaDocumento As Double
        Dim Comando1 As String
        Dim Reader As MySqlDataReader
        Dim AbilitaRitenutaRigaDocumento As Integer
        Dim ArticoloRigaDocumento As Integer
        Dim SerialeRigaDocumento As String
        Dim ScontoRigaDocumento1, ScontoRigaDocumento2 As String
        Dim TotaleRigaDocumento As Double
        Dim TipoRigaDocumento As Integer
        Dim ImponibileRigaDocumento, IvaRigaDocumento As Double
        Dim TotaleIvaDocumento, TotaleImponibileDocumento, TotaleDocumento As Double

        TotaleIvaDocumento = ConvertiInNumero(TotaleIvaScontrino.Text)

        TotaleImponibileDocumento = ConvertiInNumero(TotaleScontrino.Text) - ConvertiInNumero(TotaleIvaScontrino.Text)

        TotaleDocumento = ConvertiInNumero(TotaleScontrino.Text)

        CaricaVariabiliDatiCliente(CodiceCliente.Text)

        Riscontro = EsistenzaNumeroDocumento()

        If Riscontro = True Then

            ImpostaDocumentoDaCreare()

        End If

        Comando1 = "INSERT INTO TabellaDocumenti (" & _
                "CodiceDocumento, " & _
                "TipoDocumento, " & _
                "NumeroDocumento, " & _
                "SerieDocumento, " & _
                "DataDocumento, " & _
                "Riferimento, " & _
                "DataRiferimento, " & _
                "NumeroRiferimento, " & _
                "IndiceAnagrafica, " & _
                "CodiceAnagrafica, " & _
                "RagioneSociale, " & _
                "Indirizzo, " & _
                "Cap, " & _
                "Comune, " & _
                "Provincia, " & _
                "PartitaIva, " &
                "CodiceFiscale, " & _
                "Stato, " & _
                " CodiceBanca, " & _
                "Banca, " & _
                "Agenzia, " & _
                "Iban, " & _
                "Bic, " & _
                "CodicePagamento, " & _
                "Pagamento, " & _
                "ScadenzeAutomatiche, " & _
                "ScadenzeManuali, " & _
                "BancaCliente, " & _
                "BancaPropria, " & _
                "NoteDocumento, " & _
                " TrasportoAMezzoDi, " & _
                "DataInizioTrasporto, " & _
                "OraInizioTrasporto, " & _
                "Causale, " & _
                "Aspetto, " & _
                "Tipologia, " & _
                "Colli, " & _
                "Peso, " & _
                "DataCompilazione, " & _
                "LuogoCarico, " & _
                " LuogoScarico, " & _
                "Compilatore, " & _
                "LuogoCompilazione, " & _
                "RagioneSocialeCaricatore, " & _
                "DatiCaricatore, " & _
                "CodiceAutomezzo, " & _
                "DescrizioneAutomezzo, " & _
                " Modello, " & _
                "Targa, " & _
                "Proprietario, " & _
                "RagioneSocialeDestinazione, " & _
                "IndirizzoDestinazione, " & _
                " CapDestinazione, " & _
                "ComuneDestinazione, " & _
                "ProvinciaDestinazione, " & _
                "StatoDestinazione, " & _
                "TelefonoDestinazione, " & _
                "NoteDestinazione, " & _
                "IndiceVettore, " & _
                "CodiceVettore, " & _
                " RagioneSocialeVettore, " & _
                "IndirizzoVettore, " & _
                "CapVettore, " & _
                "ComuneVettore, " & _
                "ProvinciaVettore, " & _
                "PartitaIvaVettore, " & _
                "NumeroIscrizioneAlboVettore, " & _
                " IndiceCommittente," & _
                "CodiceCommittente," & _
                "RagioneSocialeCommittente," & _
                "IndirizzoCommittente," & _
                "CapCommittente," & _
                "ComuneCommittente, " & _
                "ProvinciaCommittente, " & _
                "PartitaIvaCommittente, " & _
                "CodiceFiscaleCommittente, " & _
                "DescrizioneSpese, " & _
                "ImportoSpese, " & _
                " IvaSpese, " & _
                "DescrizioneAcconto, " & _
                "ImportoAcconto, " & _
                "DescrizioneBollo, " & _
                "ImportoBollo, " & _
                "DescrizioneSottraiAggiungi, " & _
                "ImportoSottraiAggiungi, " & _
                " PercentualeRitenuta, " & _
                "TotaleRitenuta, " & _
                "AbilitaRitenuta, " & _
                "TotaleIva, " & _
                "TotaleImponibile, " & _
                "TotaleDocumento, " & _
                "NettoDaPagare, " & _
                "RitenutaSpese, " & _
                " Fatturato, " & _
                "NascondiScadenzeInStampa, " & _
                "TotaleImponibileRitenuta, " & _
                "DescrizioneBancaCliente, " & _
                " AgenziaBancaCliente, " & _
                "IbanBancaCliente, " & _
                "BicBancaCliente, " & _
                "CodiceAgente, " & _
                "Agente, " & _
                "PercentualeProvvigioneAgente, " & _
                " ModelloX, " & _
                "OggettoOFT, " & _
                "AnnotazioniOFT, " & _
                "TotaleImponibileAssoluto, " & _
                "TotaleIvaAssoluto, " & _
                "TotaleDocumentoAssoluto, " & _
                "TotaleDaVisualizzareInCercaDocumenti, " & _
                "IvaInclusa, " & _
                " NumeroBollo, " & _
                "ProgressivoInvioFatturaPA, " & _
                "FatturaPA, " & _
                "DescrizioneSpeseIncasso, " & _
                "ImportoSpeseIncasso, " & _
                "CodiceIvaSpeseIncasso, " & _
                "PercentualeCalcoloRitenuta, " & _
                "EsigibilitaIva, " & _
                "CodiceMagazzino, " & _
                "SplitPayment)"

        Comando1 = Comando1 & "VALUES ("
        Comando1 = Comando1 & "'" & ConvertiInStringa(CodiceDocumentoDaCreare.Text) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(TipoDocumentoDaCreare.Text) & "', "
        Comando1 = Comando1 & "" & Val(NumeroDocumentoDaCreare.Text) & ", "
        Comando1 = Comando1 & "'" & ConvertiInStringa(SerieDocumentoDaCreare.Text) & "', "
        Comando1 = Comando1 & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoDaCreare.Text)) & "', "

        If LeggiVarInteger("F_Banco_MF_NonInserireRiferimentoDocumento") = 1 Then

            Comando1 = Comando1 & "'', "
            Comando1 = Comando1 & "Null, "

        Else

            Comando1 = Comando1 & "'Banco', "
            Comando1 = Comando1 & "'" & ConvertiInDataPerDBMySQL(DateValue(Date.Now())) & "', "

        End If

        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "" & Val(IndiceCliente.Text) & ", "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoCodiceAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoRagioneSocialeAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoIndirizzoAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoCapAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoComuneAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoProvinciaAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoPartitaIvaAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoCodiceFiscaleAnagrafica) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_BancoStatoAnagrafica) & "', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_CodicePagamentoBanco) & "', "
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_PagamentoBanco) & "', "
        Comando1 = Comando1 & "1, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "1, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "NULL, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "NULL, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "" & Str(TotaleIvaDocumento) & ", "
        Comando1 = Comando1 & "" & Str(TotaleImponibileDocumento) & ", "
        Comando1 = Comando1 & "" & Str(TotaleDocumento) & ", "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "1, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        Comando1 = Comando1 & "'', "
        Comando1 = Comando1 & "0, "
        If g_IvaPerCassa = True Then
            Comando1 = Comando1 & "'Differita', "
        Else
            Comando1 = Comando1 & "'Immediata', "
        End If
        Comando1 = Comando1 & "'" & ConvertiInStringa(g_CodiceMagazzino) & "', "
        Comando1 = Comando1 & "0 "
        Comando1 = Comando1 & ") "

        Comando.CommandText = Comando1

        Comando.Connection = ConnessioneDB

        Comando.ExecuteNonQuery()
        Comando.Dispose()

        g_Comando = "Select Indice from TabellaDocumenti where CodiceDocumento = '" & ConvertiInStringa(CodiceDocumentoDaCreare.Text) & "' and NumeroDocumento = " & Val(NumeroDocumentoDaCreare.Text) & " and SerieDocumento = '" & ConvertiInStringa(SerieDocumentoDaCreare.Text) & "' and DataDocumento = '" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoDaCreare.Text)) & "' "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Reader = Comando.ExecuteReader()

        If Reader.HasRows = True Then

            Reader.Read()

            IndiceDocumentoCreato = Reader.Item("Indice")

        End If

        Reader.Close()

        CodiceRigaDocumento = ""
        DescrizioneRigaDocumento = ""
        UmRigaDocumento = ""
        QtaRigaDocumento = 0
        PrezzoUnitarioRigaDocumento = 0
        ScontoRigaDocumento1 = 0
        ScontoRigaDocumento2 = 0
        CodiceIvaRigaDocumento = ""
        TotaleRigaDocumento = 0
        AbilitaRitenutaRigaDocumento = 0
        ArticoloRigaDocumento = 1
        TipoRigaDocumento = 0
        ValoreIvaRigaDocumento = 0
        SerialeRigaDocumento = ""
        LottoTMPRigaDocumento = ""
        ScadenzaLottoTMPRigaDocumento = ""
        ImponibileRigaDocumento = 0
        IvaRigaDocumento = 0

        F_Banco_SubTotale.ProgressBarDocumento.Value = 0
        F_Banco_SubTotale.ProgressBarDocumento.Maximum = RigheScontrino.RowCount + GrigliaIvaDocumento.RowCount

        For IndiceRigaDocumento = 0 To RigheScontrino.RowCount - 1
            CodiceRigaDocumento = RigheScontrino.Rows(IndiceRigaDocumento).Cells(0).FormattedValue
            DescrizioneRigaDocumento = RigheScontrino.Rows(IndiceRigaDocumento).Cells(1).FormattedValue
            UmRigaDocumento = RigheScontrino.Rows(IndiceRigaDocumento).Cells(7).FormattedValue
            QtaRigaDocumento = ConvertiInNumero(RigheScontrino.Rows(IndiceRigaDocumento).Cells(2).FormattedValue)
            PrezzoUnitarioRigaDocumento = ConvertiInNumero(RigheScontrino.Rows(IndiceRigaDocumento).Cells(3).FormattedValue)
            ScontoRigaDocumento1 = 0
            ScontoRigaDocumento2 = 0
            CodiceIvaRigaDocumento = RigheScontrino.Rows(IndiceRigaDocumento).Cells(6).FormattedValue
            TotaleRigaDocumento = ConvertiInNumero(RigheScontrino.Rows(IndiceRigaDocumento).Cells(4).FormattedValue)
            AbilitaRitenutaRigaDocumento = 0
            ArticoloRigaDocumento = 1
            TipoRigaDocumento = 0
            ValoreIvaRigaDocumento = ConvertiInNumero(RigheScontrino.Rows(IndiceRigaDocumento).Cells(8).FormattedValue)
            SerialeRigaDocumento = RigheScontrino.Rows(IndiceRigaDocumento).Cells(10).FormattedValue
            LottoTMPRigaDocumento = RigheScontrino.Rows(IndiceRigaDocumento).Cells(11).FormattedValue
            ScadenzaLottoTMPRigaDocumento = RigheScontrino.Rows(IndiceRigaDocumento).Cells(12).FormattedValue
            InserisciRigaDocumento(IndiceDocumentoCreato, CodiceRigaDocumento, DescrizioneRigaDocumento, UmRigaDocumento, QtaRigaDocumento, PrezzoUnitarioRigaDocumento, 0, 0, CodiceIvaRigaDocumento, ValoreIvaRigaDocumento, _
                                   TotaleRigaDocumento, AbilitaRitenutaRigaDocumento, ArticoloRigaDocumento, SerialeRigaDocumento, LottoTMPRigaDocumento, ScadenzaLottoTMPRigaDocumento)
            F_Banco_SubTotale.ProgressBarDocumento.Value = F_Banco_SubTotale.ProgressBarDocumento.Value + 1
            F_Banco_SubTotale.Refresh()
        Next

        g_IndiceDocumento = IndiceDocumentoCreato

        g_CreazioneDocumentoDaBanco = True

        F_Documenti.RegistraDocumentoDaBanco()

        g_CreazioneDocumentoDaBanco = False

        DocumentoCreato = True

        If StampaAutomaticaDocumento.Checked = True Then

            F_Documenti.StampaAutomatica()

        End If

        Me.Cursor = Cursors.Default

    End Sub

    Public Sub InserisciRigaDocumento(ByVal IndiceDocumento As Long, ByVal Codice As String, ByVal Descrizione As String, ByVal UM As String, ByVal Qta As Double, ByVal PrezzoUnitario As Double, ByVal Sconto1 As Double, ByVal Sconto2 As Double, ByVal CodiceIva As String, ByVal ValoreIva As Double, ByVal PrezzoTotale As Double, ByVal Ritenuta As Integer, ByVal Articolo As Integer, ByVal Seriale As String, ByVal LottoTMP As String, ByVal ScadenzaLottoTMP As String)

        Dim ComandoRigaDocumento As New MySqlCommand
        Dim ImponibileRigaDocumento As Double
        Dim IvaRigaDocumento As Double
        Dim IvatoRigaDocumento As Double

        IvaRigaDocumento = 0
        IvatoRigaDocumento = 0
        ImponibileRigaDocumento = 0

        IvatoRigaDocumento = PrezzoTotale
        ImponibileRigaDocumento = SottraiIva(PrezzoTotale, ValoreIva)
        IvaRigaDocumento = IvatoRigaDocumento - ImponibileRigaDocumento

        g_Comando = "INSERT INTO TabellaRighe (" & _
            "IndiceDocumento, " & _
            "CodiceDocumento, " & _
            "TipoDocumento, " & _
            "NumeroDocumento, " & _
            "SerieDocumento, " & _
            "DataDocumento, " & _
            "Codice, " & _
            "Descrizione, " & _
            "UM, " & _
            "Qta, " & _
            "PrezzoUnitario, " & _
            "Sconto1, " & _
            "Sconto2, " & _
            "CodiceIva, " & _
            "ValoreIva, " & _
            "Totale, " & _
            "Ritenuta, " & _
            "Articolo, " & _
            "Scarica, " & _
            "Carica, " & _
            "Impegna, " & _
            "OrdinaPerCliente, " & _
            "OrdinaAFornitore, " & _
            "CodiceAnagrafica, " & _
            "TotaleIva, " & _
            "TotaleIvato, " & _
            "CodiceAgente, " & _
            "Agente, " & _
            "PercentualeProvvigioneAgente, " & _
            "Cap, " & _
            "Comune, " & _
            "Provincia, " & _
            "ProvvigioneAgente, " & _
            "Seriale, " & _
            "ModelloX, " & _
            "Imponibile, " & _
            "Iva, " & _
            "Ivato, " & _
            "Descrizione255, " & _
            "CodiceMagazzino, " & _
            "NumeroLotto, " & _
            "ScadenzaLotto, " & _
            "DescrizioneRTF, " & _
            "TotaleEvasi " & _
            ") "

        g_Comando = g_Comando & "VALUES ("

        g_Comando = g_Comando & "" & Val(IndiceDocumento) & ", "
        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceDocumentoDaCreare.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(TipoDocumentoDaCreare.Text) & "', "
        g_Comando = g_Comando & "" & Val(NumeroDocumentoDaCreare.Text) & ", "
        g_Comando = g_Comando & "'" & ConvertiInStringa(SerieDocumentoDaCreare.Text) & "', "
        g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumentoDaCreare.Text)) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Codice) & "',"
        g_Comando = g_Comando & "'" & ConvertiInStringa(Descrizione) & "',"
        g_Comando = g_Comando & "'" & ConvertiInStringa(UM) & "',"
        g_Comando = g_Comando & "" & Str(Qta) & ","
        g_Comando = g_Comando & "" & Str(PrezzoUnitario) & ","
        g_Comando = g_Comando & "" & Str(Sconto1) & ","
        g_Comando = g_Comando & "" & Str(Sconto2) & ","
        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceIva) & "',"
        g_Comando = g_Comando & "" & Str(ValoreIva) & ","
        g_Comando = g_Comando & "" & Str(PrezzoTotale) & ","
        g_Comando = g_Comando & "" & Val(Ritenuta) & ","
        g_Comando = g_Comando & "" & Val(Articolo) & ","

        If Val(TrovaParametriDocumento(CodiceDocumentoDaCreare.Text, "Scarica")) = 1 Then
            g_Comando = g_Comando & "" & Str(Qta) & ","
        Else
            g_Comando = g_Comando & "0,"
        End If

        If Val(TrovaParametriDocumento(CodiceDocumentoDaCreare.Text, "Carica")) = 1 Then
            g_Comando = g_Comando & "" & Str(Qta) & ","
        Else
            g_Comando = g_Comando & "0,"
        End If

        If Val(TrovaParametriDocumento(CodiceDocumentoDaCreare.Text, "Impegna")) = 1 Then
            g_Comando = g_Comando & "" & Str(Qta) & ","
        Else
            g_Comando = g_Comando & "0,"
        End If

        If Val(TrovaParametriDocumento(CodiceDocumentoDaCreare.Text, "OrdinaPerCliente")) = 1 Then
            g_Comando = g_Comando & "" & Str(Qta) & ","
        Else
            g_Comando = g_Comando & "0,"
        End If

        If Val(TrovaParametriDocumento(CodiceDocumentoDaCreare.Text, "OrdinaAFornitore")) = 1 Then
            g_Comando = g_Comando & "" & Str(Qta) & ","
        Else
            g_Comando = g_Comando & "0,"
        End If

        g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceCliente.Text) & "',"
        g_Comando = g_Comando & "" & Str(IvaRigaDocumento) & ","
        g_Comando = g_Comando & "" & Str(IvatoRigaDocumento) & ","
        g_Comando = g_Comando & "'',"
        g_Comando = g_Comando & "'',"
        g_Comando = g_Comando & "NULL, "
        g_Comando = g_Comando & "'" & ConvertiInStringa(g_BancoCapAnagrafica) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(g_BancoComuneAnagrafica) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(g_BancoProvinciaAnagrafica) & "', "
        g_Comando = g_Comando & "NULL, "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Seriale) & "',"
        g_Comando = g_Comando & "0, "
        g_Comando = g_Comando & "" & Str(ImponibileRigaDocumento) & ","
        g_Comando = g_Comando & "" & Str(IvaRigaDocumento) & ","
        g_Comando = g_Comando & "" & Str(IvatoRigaDocumento) & ","
        g_Comando = g_Comando & "'" & ConvertiInStringa(Mid(Descrizione, 1, 255)) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(g_CodiceMagazzino) & "', "
        g_Comando = g_Comando & "'" & ConvertiInStringa(Trim(LottoTMP)) & "', "
        If IsDateCris(ScadenzaLottoTMP) = True Then
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(ConvertiInStringa(ScadenzaLottoTMP))) & "', "
        Else
            g_Comando = g_Comando & "Null, "
        End If
        g_Comando = g_Comando & "'" & ConvertiInStringa(Descrizione) & "',"
        g_Comando = g_Comando & "Null "

        g_Comando = g_Comando & ")"

        ComandoRigaDocumento.CommandText = g_Comando

        ComandoRigaDocumento.Connection = ConnessioneDB

        ComandoRigaDocumento.ExecuteNonQuery()
        ComandoRigaDocumento.Dispose()

    End Sub

    Public Sub AggiornaGrigliaIva()

        GrigliaIvaDocumento.DataSource = Nothing

        GrigliaIvaDocumento.RowCount = 1
        GrigliaIvaDocumento.CurrentCell = Nothing
        GrigliaIvaDocumento.ColumnCount = 0
        GrigliaIvaDocumento.Refresh()

        Dim CodiceIvaGriglia As New DataGridViewTextBoxColumn()
        Dim AliquotaIvaGriglia As New DataGridViewTextBoxColumn()
        Dim ImponibileIvaGriglia As DataGridViewTextBoxColumn
        Dim IvaGriglia As DataGridViewTextBoxColumn

        CodiceIvaGriglia.HeaderText = "Cod."
        CodiceIvaGriglia.Width = 40

        AliquotaIvaGriglia.HeaderText = "%"
        AliquotaIvaGriglia.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        AliquotaIvaGriglia.Width = 30

        ImponibileIvaGriglia = New DataGridViewTextBoxColumn()
        ImponibileIvaGriglia.HeaderText = "Imponibile"
        ImponibileIvaGriglia.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ImponibileIvaGriglia.Width = 80

        IvaGriglia = New DataGridViewTextBoxColumn()
        IvaGriglia.HeaderText = "              Iva"
        IvaGriglia.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        IvaGriglia.Width = 70

        GrigliaIvaDocumento.Columns.Insert(0, CodiceIvaGriglia)
        GrigliaIvaDocumento.Columns.Insert(1, AliquotaIvaGriglia)
        GrigliaIvaDocumento.Columns.Insert(2, ImponibileIvaGriglia)
        GrigliaIvaDocumento.Columns.Insert(3, IvaGriglia)

        GrigliaIvaDocumento.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaIvaDocumento.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaIvaDocumento.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaIvaDocumento.Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaIvaDocumento.Sort(GrigliaIvaDocumento.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        GrigliaIvaDocumento.ClearSelection()

    End Sub


End Class
