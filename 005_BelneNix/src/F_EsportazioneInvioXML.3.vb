' Prepares one invoice for electronic-invoice XML export or sending and either finishes the job
' unattended or leaves the form open for the user. On load it styles the grids, restores saved
' options, fills the issuer fields from TabellaDatiAziendaliFE or from stored settings, and then
' loads the document picked by g_IndiceFatturaDaEsportareInviare. g_InviaEsportaFattura then picks
' the path. "Esporta" writes the XML and closes, "Invia" writes it to a temporary folder, sends it
' and closes, and any other value keeps the form open. In unattended mode, any messages raised
' while loading stop the run: errors are logged, the grids are disposed and the form closes.
' NuovoDocumento and PulisciCampiCedente reset the document and issuer fields to their defaults,
' and two overrides adjust sizing and enabling under Mono.
Imports MySql.Data.MySqlClient

Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    ' The designer fixes the window at its size (MinimumSize = MaximumSize). Windows scales both with the
    ' form's font scaling (AutoScaleMode); Mono scales only the form and its controls, which cut off the
    ' right-hand column (Invia, Esporta, the document references).
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        ' The base call runs first so that Size already holds the scaled size when both limits are
        ' pinned to it; for example, a factor of 1.25 turning 800×600 into 1000×750 leaves both
        ' limits at 1000×750.
        MyBase.ScaleControl(factor, specified)
        MinimumSize = Size : MaximumSize = Size
    End Sub

    ' Un messaggio disabilita questa finestra modale: Windows ne disabilita la finestra, Mono no (la lascia al ciclo
    ' del messaggio, che alla fine ne azzera Form.context; da allora ogni finestra non modale attivata, come
    ' l'associazione, rimanda qui). Sotto Mono la si disabilita come su Windows.
    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        ' Type.GetType returns Nothing for "Mono.Runtime" outside Mono, so on .NET only the normal
        ' handler runs.
        If Type.GetType("Mono.Runtime") Is Nothing Then MyBase.OnEnabledChanged(e) : Return
        ' Reads the non-public instance field "context" of Form through reflection and keeps its
        ' current value so it can be put back afterwards.
        Dim Contesto = GetType(Form).GetField("context", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance), Valore = Contesto.GetValue(Me)
        ' The field is cleared only for the duration of the base handler, so that handler runs
        ' with no context set.
        Contesto.SetValue(Me, Nothing)
        MyBase.OnEnabledChanged(e)
        ' Restores the saved value, so the field holds the same value after the handler as before
        ' it.
        Contesto.SetValue(Me, Valore)
    End Sub

    Private Sub F_EsportazioneInvioXML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Called before the On Error line, so an error raised here is not caught by the errore
        ' label and leaves the Load handler instead.
        GriglieModificateSoloDaCodice(Me)

        ' From here on, any runtime error jumps to errore, which logs the messages when the error
        ' grid has rows, disposes the grids and closes the form.
        On Error GoTo errore

        ' Reset on every load, so a True left by an earlier opening cannot carry over.
        InvioFEAvvenutoConSuccesso = False
        CodiceDestinatarioTrasmissione.BackColor = g_ColoreCampiObbligatori

        ' The wait cursor is set back to default only in the interactive branch; every other path
        ' closes the form.
        Cursor = Cursors.WaitCursor

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Esportazione / Invio Fatture XML"

        ' An index of 0 means no invoice was chosen. Close does not stop this handler, so Exit Sub
        ' is needed to skip all database work.
        If g_IndiceFatturaDaEsportareInviare = 0 Then
            Me.Close()
            Exit Sub
        End If


        GrigliaErrori.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Regular)
        GrigliaErrori.DefaultCellStyle.ForeColor = Color.DimGray
        GrigliaErrori.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.[True]

        GrigliaRiferimentiDocumenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaRiferimentiDocumenti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaRiferimentiDocumenti.DefaultCellStyle.ForeColor = Color.Black

        GrigliaCollegamentiRigheRiferimentiDocumenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaCollegamentiRigheRiferimentiDocumenti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaCollegamentiRigheRiferimentiDocumenti.DefaultCellStyle.ForeColor = Color.Black


        ' The last export folder is remembered in settings; an empty value falls back to the
        ' user's Desktop.
        PercorsoFile.Text = LeggiVarString("F_EsportazioneXML_PercorsoFile")

        If PercorsoFile.Text = "" Then
            PercorsoFile.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If

        NonEsportareCodiciArticolo.Checked = Converti10(LeggiVarInteger("F_EsportazioneXML_NonEsportareCodiciArticolo"))
        NonEsportareImportoBollo.Checked = Converti10(LeggiVarInteger("F_EsportazioneXML_NonEsportareImportoBollo"))

        ' Default reference type; it is switched to "Fatture Collegate" below once the loaded
        ' document shows that it needs linked invoices.
        TipoRiferimentiDocumenti.Text = "DDT"
        TipoDiPulsanteCliccato = ""

        ' The issuer data is loaded before the document. The test that follows reads CreaDebito
        ' and TipoDocumentoFE, so it must run after CaricaDocumento.
        CaricaDatiAziendaliFE()
        CaricaDocumento(g_IndiceFatturaDaEsportareInviare)

        ' Only the first four characters of the document type are passed on; for example, "ABCD -
        ' text" gives "ABCD". Or is not short-circuiting, so DocumentoIntegrazione is called even
        ' when CreaDebito is checked.
        If CreaDebito.Checked = True Or DocumentoIntegrazione(Mid(TipoDocumentoFE.Text, 1, 4)) = True Then
            TipoRiferimentiDocumenti.Text = "Fatture Collegate"
            DataRiferimentiDocumenti.BackColor = NomeFileBlocco01.BackColor
            NumeroRiferimentiDocumenti.BackColor = NomeFileBlocco01.BackColor
        End If

        ' Applies only in unattended mode (g_InviaEsportaFattura not empty). In interactive mode
        ' the messages stay on screen for the user instead of stopping the run.
        If Trim(Messaggi.Text) <> "" And g_InviaEsportaFattura <> "" Then

            ' The messages text is written to the log only when the error grid holds at least one
            ' row, under the description held in g_DescrizionwFatturaDaEsportareInviare.
            If GrigliaErrori.RowCount > 0 Then
                ScriviErroreInTXT(g_DescrizionwFatturaDaEsportareInviare, Messaggi.Text)
            End If

            ' Same disposal sequence as the errore block, run before closing on the unattended
            ' abort path.
            GrigliaAltriDati.Dispose()
            GrigliaCollegamentiRigheRiferimentiDocumenti.Dispose()
            GrigliaErrori.Dispose()
            GrigliaIvaDocumento.Dispose()
            GrigliaRiferimenti.Dispose()
            GrigliaRiferimentiDocumenti.Dispose()
            GrigliaScadenze.Dispose()

            Me.Close()

            Exit Sub
        End If

        Select Case g_InviaEsportaFattura

            Case "Esporta"
                ' Unattended export: the XML is written to g_PercorsoDiEsportazioneFattura and the
                ' form closes without waiting for the user.
                EsportaFileXML(g_PercorsoDiEsportazioneFattura)
                Me.Close()

            Case "Invia"
                ' The file is written to the temporary folder before the send is attempted, and
                ' the send takes its file name from g_NomeFileFatturaElettronicaPADaEsportare.
                EsportaFileXML(g_PercorsoCartella2CSolFileDaInviareTemp)
                InviaFatturaAlloSdi(g_NomeFileFatturaElettronicaPADaEsportare)
                Me.Close()

            Case Else

                ' Only the attachment label changes: transmission formats starting with "FPA" show
                ' 5MB, and every other format shows 500KB.
                If Mid(FormatoTrasmissione.Text, 1, 3) = "FPA" Then
                    LabelAllegato.Text = "(max 5MB)"
                Else
                    LabelAllegato.Text = "(max 500KB)"
                End If

                Cursor = Cursors.Default

        End Select

        ' Turns the error handler off; the Exit Sub after it keeps the normal path from falling
        ' into the errore block.
        On Error GoTo 0

        Exit Sub

' Reached only through On Error GoTo. It repeats the abort sequence: log when the error grid has
' rows, dispose the grids, close.
errore:

        If GrigliaErrori.RowCount > 0 Then
            ScriviErroreInTXT(g_DescrizionwFatturaDaEsportareInviare, Messaggi.Text)
        End If

        GrigliaAltriDati.Dispose()
        GrigliaCollegamentiRigheRiferimentiDocumenti.Dispose()
        GrigliaErrori.Dispose()
        GrigliaIvaDocumento.Dispose()
        GrigliaRiferimenti.Dispose()
        GrigliaRiferimentiDocumenti.Dispose()
        GrigliaScadenze.Dispose()

        Me.Close()

    End Sub

    ''' <summary>
    ''' Puts every document, customer, transport and carrier field back to its empty or default
    ''' state and empties the six grids.
    ''' </summary>
    Public Sub NuovoDocumento()

        TipoDocumento.Text = ""
        CodiceDocumento.Text = ""
        TipoDocumentoFatturaElettronica.Text = ""
        FatturaSemplificata.Checked = False
        CreaDebito.Checked = False
        CreaCredito.Checked = False
        DocumentoDaTerzi.Checked = False
        FatturaContoTerzi.Checked = False
        FatturaIntegrazione.Checked = False
        NumeroDocumento.Text = ""
        DataDocumento.Text = ""
        SerieDocumento.Text = ""
        Riferimento.Text = ""
        DataRiferimento.Text = ""
        NumeroRiferimento.Text = ""
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        Indirizzo.Text = ""
        Cap.Text = ""
        Comune.Text = ""
        Provincia.Text = ""
        CodiceFiscale.Text = ""
        PartitaIva.Text = ""
        Stato.Text = ""
        CodiceBanca.Text = ""
        Banca.Text = ""
        Agenzia.Text = ""
        Iban.Text = ""
        Bic.Text = ""
        CodicePagamento.Text = ""
        Pagamento.Text = ""
        ScadenzeAutomatiche.Checked = False
        ScadenzeManuali.Checked = False
        RagioneSocialeDestinazione.Text = ""
        IndirizzoDestinazione.Text = ""
        CapDestinazione.Text = ""
        ComuneDestinazione.Text = ""
        ProvinciaDestinazione.Text = ""
        StatoDestinazione.Text = ""
        DescrizioneSpese.Text = 2
        ImportoSpese.Text = ""
        IvaSpese.Text = ""
        DescrizioneBollo.Text = ""
        NumeroBollo.Text = ""
        ImportoBollo.Text = ""
        IvaBollo.Text = ""
        ImportoBollo.Text = ""
        DescrizioneSottraiAggiungi.Text = ""
        ImportoSottraiAggiungi.Text = ""
        ImportoSottraiAggiungi.Text = ""
        DescrizioneAcconto.Text = ""
        CodicePagamentoAcconto.Text = ""
        PagamentoAcconto.Text = ""
        ImportoAcconto.Text = ""
        ImportoAcconto.Text = ""
        PercentualeRitenuta.Text = ""
        TotaleRitenuta.Text = ""
        AbilitaRitenuta.Checked = False
        TotaleImponibile.Text = ""
        TotaleIva.Text = ""
        TotaleDocumento.Text = ""
        NettoDaPagare.Text = ""
        TotaleImponibileRitenuta.Text = ""
        DescrizioneBancaCliente.Text = ""
        AgenziaBancaCliente.Text = ""
        IbanBancaCliente.Text = ""
        BicBancaCliente.Text = ""
        NoteBancaCliente.Text = ""
        IvaInclusa.Checked = False
        LabelProgressivoFE.Text = ""
        DescrizioneSpeseIncasso.Text = ""
        ImportoSpeseIncasso.Text = ""
        CodiceIvaSpeseIncasso.Text = ""
        PercentualeCalcoloRitenuta.Text = ""
        EsigibilitaIva.Text = ""
        SplitPayment.Checked = False
        RiBaPagamentoManuale.Checked = False
        BonificoPagamentoManuale.Checked = False
        TipoSottraiAggiungi.Text = ""
        RitenutaSuSpese.Checked = False
        Altro.Text = ""
        PercentualeEnasarco.Text = ""
        TotaleEnasarco.Text = ""
        AbilitaEnasarco.Checked = False
        TotaleImponibileEnasarco.Text = ""
        PercentualeCalcoloEnasarco.Text = ""
        DataRiferimentoEnasarco.Text = ""
        CodiceUfficio.Text = ""
        PEC.Text = ""
        LabelProgressivoInvioFEInviato.Text = ""
        Cognome.Text = ""
        Nome.Text = ""
        ' A cleared document defaults to the private-company customer type, with the other two
        ' options unchecked.
        AziendaPrivata.Checked = True
        UtentePrivato.Checked = False
        PubblicaAmministrazione.Checked = False
        AbilitaScontoNettoDaPagare.Checked = False
        PercentualeScontoNettoDaPagare.Text = ""
        CodiceDestinazione.Text = ""
        CausaleDocumento.Text = ""
        TipoDato.Text = ""
        RiferimentoTesto.Text = ""
        RiferimentoNumero.Text = ""
        RiferimentoData.Text = ""
        ' Shows zero formatted with g_DecimaliValuta decimals plus the euro sign; with 2 decimals
        ' this is 0.00 or 0,00 depending on the current culture.
        LabelNettoDaPagare.Text = FormatNumber(0, g_DecimaliValuta) & " €"

        ' The file-name blocks restart from "IT" plus the configured tax code in upper case, with
        ' the progressive and the last block left empty.
        NomeFileBlocco01.Text = "IT"
        NomeFileBlocco02.Text = UCase(g_CodiceFiscaleInseritoInConfigurazioni)
        ProgressivoInvioTrasmissione.Text = ""
        NomeFileBlocco03.Text = ""

        IDPaeseTrasmittente.Text = "IT"
        ' The transmitter ID uses the same country and upper-cased tax code as the file-name
        ' blocks.
        IDCodiceTrasmittente.Text = Microsoft.VisualBasic.UCase(g_CodiceFiscaleInseritoInConfigurazioni)
        TipoDocumentoFE.Text = ""
        EtichettaCodiceArticoloCliente.Text = ""

        EmailPresaVisione.Text = ""

        TrasportoAMezzoDi.Text = ""
        DataInizioTrasporto.Text = ""
        OraInizioTrasporto.Text = ""
        Causale.Text = ""
        Porto.Text = ""
        Aspetto.Text = ""
        Colli.Text = ""
        Peso.Text = ""
        UMPeso.Text = ""
        CodiceAutomezzo.Text = ""
        DescrizioneAutomezzo.Text = ""
        Modello.Text = ""
        Targa.Text = ""
        Proprietario.Text = ""

        IndiceVettore.Text = ""
        CodiceVettore.Text = ""
        RagioneSocialeVettore.Text = ""
        IndirizzoVettore.Text = ""
        CapVettore.Text = ""
        ComuneVettore.Text = ""
        ProvinciaVettore.Text = ""
        PartitaIvaVettore.Text = ""
        NumeroIscrizioneAlboVettore.Text = ""

        CodiceIvaAnagrafica.Text = ""
        DicituraIvaAnagrafica.Text = ""
        ModelloX.Checked = False

        IndirizzoCessionarioStabileOrganizzazione.Text = ""
        CapCessionarioStabileOrganizzazione.Text = ""
        ComuneCessionarioStabileOrganizzazione.Text = ""
        NazioneCessionarioStabileOrganizzazione.Text = ""


        ' The grid is unbound first because a DataGridView with a DataSource refuses RowCount and
        ' ColumnCount changes. Clearing CurrentCell before ColumnCount = 0 drops the selection,
        ' and setting ColumnCount to 0 removes every column. The same sequence repeats for each
        ' grid below.
        Righe.DataSource = Nothing
        Righe.RowCount = 1
        Righe.CurrentCell = Nothing
        Righe.ColumnCount = 0
        Righe.Refresh()

        GrigliaRiferimentiDocumenti.DataSource = Nothing
        GrigliaRiferimentiDocumenti.RowCount = 1
        GrigliaRiferimentiDocumenti.CurrentCell = Nothing
        GrigliaRiferimentiDocumenti.ColumnCount = 0
        GrigliaRiferimentiDocumenti.Refresh()

        GrigliaRiferimenti.DataSource = Nothing
        GrigliaRiferimenti.RowCount = 1
        GrigliaRiferimenti.CurrentCell = Nothing
        GrigliaRiferimenti.ColumnCount = 0
        GrigliaRiferimenti.Refresh()

        GrigliaAltriDati.DataSource = Nothing
        GrigliaAltriDati.RowCount = 1
        GrigliaAltriDati.CurrentCell = Nothing
        GrigliaAltriDati.ColumnCount = 0
        GrigliaAltriDati.Refresh()

        GrigliaScadenze.DataSource = Nothing
        GrigliaScadenze.RowCount = 1
        GrigliaScadenze.CurrentCell = Nothing
        GrigliaScadenze.ColumnCount = 0
        GrigliaScadenze.Refresh()

        GrigliaIvaDocumento.DataSource = Nothing
        GrigliaIvaDocumento.RowCount = 1
        GrigliaIvaDocumento.CurrentCell = Nothing
        GrigliaIvaDocumento.ColumnCount = 0
        GrigliaIvaDocumento.Refresh()

    End Sub

    ''' <summary>
    ''' Resets the issuer (cedente) fields to defaults drawn from the configuration globals, with a
    ''' legal-entity issuer, regime RF01 and empty stable-organisation and fiscal-representative
    ''' data.
    ''' </summary>
    Public Sub PulisciCampiCedente()

        PersonaGiuridica.Checked = True
        PersonaFisica.Checked = False
        IDPaeseCedente.Text = "IT"
        IDCodiceCedente.Text = g_PartitaIvaInseritaInConfigurazioni
        DenominazioneCedente.Text = g_RagioneSocialeInseritaInConfigurazioni
        NomeCedente.Text = ""
        CognomeCedente.Text = ""
        RegimeFiscaleCedente.Text = "RF01 - Ordinario"
        RiferimentoAmministrazione.Text = ""
        Telefono.Text = ""
        Email.Text = ""
        IndirizzoCedente.Text = g_IndirizzoInseritoInConfigurazioni
        CapCedente.Text = g_CapInseritoInConfigurazioni
        ComuneCedente.Text = g_ComuneInseritoInConfigurazioni
        NazioneCedente.Text = "IT"
        IndirizzoStabileOrganizzazione.Text = ""
        CapStabileOrganizzazione.Text = ""
        ComuneStabileOrganizzazione.Text = ""
        NazioneStabileOrganizzazione.Text = ""
        Ufficio.Text = ""
        NumeroREA.Text = ""
        CapitaleSociale.Text = ""
        SocioUnico.Checked = False
        InLiquidazione.Checked = False
        ' The fiscal representative also defaults to a legal entity, matching the rule
        ' CaricaDatiAziendaliFE enforces when neither option is stored.
        PersonaGiuridicaRappresentanteFiscale.Checked = True
        PersonaFisicaRappresentanteFiscale.Checked = False
        IDPaeseRappresentanteFiscale.Text = ""
        IDCodiceRappresentanteFiscale.Text = ""
        DenominazioneRappresentanteFiscale.Text = ""
        NomeRappresentanteFiscale.Text = ""
        CognomeRappresentanteFiscale.Text = ""
        Art73.Checked = False

        CodiceCausalePagamentoRitenuta.Text = ""
        CodiceCausalePagamentoEnasarco.Text = ""

    End Sub

    ''' <summary>
    ''' Always clears the issuer fields first and then overwrites them from row Indice = 1 of
    ''' TabellaDatiAziendaliFE. When that row is missing, the values come from stored settings
    ''' instead. In both cases the country and VAT code come from the configuration globals, not
    ''' from the table.
    ''' </summary>
    Public Sub CaricaDatiAziendaliFE()

        Dim Comando As New MySqlCommand

        PulisciCampiCedente()

        ' The query text also goes into the shared g_Comando, which holds the last statement
        ' built.
        g_Comando = "Select * FROM TabellaDatiAziendaliFE Where Indice = 1 "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' Opens a reader on the shared ConnessioneDB. A MySQL connection allows only one open
        ' reader at a time, so it is closed at the end on both branches before other commands can
        ' use the connection.
        Dim Ritorno As MySqlDataReader = Comando.ExecuteReader

        If Ritorno.HasRows = True Then

            ' Only the first matching row is read.
            Ritorno.Read()

            PersonaGiuridica.Checked = Converti10(Ritorno("PersonaGiuridica"))
            PersonaFisica.Checked = Converti10(Ritorno("PersonaFisica"))
            IDPaeseCedente.Text = "IT"
            IDCodiceCedente.Text = g_PartitaIvaInseritaInConfigurazioni
            DenominazioneCedente.Text = Ritorno("DenominazioneCedente")
            NomeCedente.Text = Ritorno("NomeCedente")
            CognomeCedente.Text = Ritorno("CognomeCedente")

            ' Selects the combo entry whose first four characters match the stored code; when none
            ' matches, the first entry is selected.
            RegimeFiscaleCedente.SelectedIndex = TrovaPosizioneRegimeFiscaleInCombo(Ritorno("RegimeFiscaleCedente"))

            If RegimeFiscaleCedente.Text = "" Then
                RegimeFiscaleCedente.Text = "RF01 - Ordinario"
            End If

            ' RegimeFiscale mirrors the issuer's regime text once the default has been applied.
            RegimeFiscale.Text = RegimeFiscaleCedente.Text

            RiferimentoAmministrazione.Text = Ritorno("RiferimentoAmministrazione")
            IndirizzoCedente.Text = Ritorno("IndirizzoCedente")
            CapCedente.Text = Ritorno("CapCedente")
            ComuneCedente.Text = Ritorno("ComuneCedente")
            NazioneCedente.Text = "IT"
            IndirizzoStabileOrganizzazione.Text = Ritorno("IndirizzoStabileOrganizzazione")
            CapStabileOrganizzazione.Text = Ritorno("CapStabileOrganizzazione")
            ComuneStabileOrganizzazione.Text = Ritorno("ComuneStabileOrganizzazione")
            NazioneStabileOrganizzazione.Text = UCase(Ritorno("NazioneStabileOrganizzazione"))
            Ufficio.Text = Ritorno("Ufficio")
            NumeroREA.Text = Ritorno("NumeroREA")
            CapitaleSociale.Text = Ritorno("CapitaleSociale")
            SocioUnico.Checked = Converti10(Ritorno("SocioUnico"))
            InLiquidazione.Checked = Converti10(Ritorno("InLiquidazione"))

            PersonaGiuridicaRappresentanteFiscale.Checked = Converti10(Ritorno("PersonaGiuridicaRappresentanteFiscale"))
            PersonaFisicaRappresentanteFiscale.Checked = Converti10(Ritorno("PersonaFisicaRappresentanteFiscale"))

            ' Ensures one fiscal-representative type is always checked: if both stored flags are
            ' false, it falls back to a legal entity.
            If PersonaGiuridicaRappresentanteFiscale.Checked = False And PersonaFisicaRappresentanteFiscale.Checked = False Then
                PersonaGiuridicaRappresentanteFiscale.Checked = True
            End If

            IDPaeseRappresentanteFiscale.Text = Ritorno("IDPaeseRappresentanteFiscale")
            IDCodiceRappresentanteFiscale.Text = Ritorno("IDCodiceRappresentanteFiscale")
            DenominazioneRappresentanteFiscale.Text = Ritorno("DenominazioneRappresentanteFiscale")
            NomeRappresentanteFiscale.Text = Ritorno("NomeRappresentanteFiscale")
            CognomeRappresentanteFiscale.Text = Ritorno("CognomeRappresentanteFiscale")
            Art73.Checked = Converti10(Ritorno("Art73"))
            CodiceCausalePagamentoRitenuta.Text = Ritorno("CodiceCausalePagamentoRitenuta")
            CodiceCausalePagamentoEnasarco.Text = Ritorno("CodiceCausalePagamentoEnasarco")

            ' Telefono and Email may be NULL in the table, and a NULL becomes an empty box.
            If Not IsDBNull(Ritorno("Telefono")) Then
                Telefono.Text = Ritorno("Telefono")
            Else
                Telefono.Text = ""
            End If

            If Not IsDBNull(Ritorno("Email")) Then
                Email.Text = Ritorno("Email")
            Else
                Email.Text = ""
            End If

        Else

            ' Settings are stored as strings here. Val turns "" into 0 and "1" into 1 before
            ' Converti10 sets the check state.
            PersonaGiuridica.Checked = Converti10(Val(LeggiVarString("F_EsportazioneXML_PersonaGiuridica")))
            PersonaFisica.Checked = Converti10(Val(LeggiVarString("F_EsportazioneXML_PersonaFisica")))

            ' Same fallback as for the representative: with neither issuer type stored, a legal
            ' entity is assumed.
            If PersonaGiuridica.Checked = False And PersonaFisica.Checked = False Then
                PersonaGiuridica.Checked = True
            End If

            IDPaeseCedente.Text = "IT"
            IDCodiceCedente.Text = g_PartitaIvaInseritaInConfigurazioni
            DenominazioneCedente.Text = g_RagioneSocialeInseritaInConfigurazioni
            NomeCedente.Text = LeggiVarString("F_EsportazioneXML_NomeCedente")
            CognomeCedente.Text = LeggiVarString("F_EsportazioneXML_CognomeCedente")

            RegimeFiscaleCedente.SelectedIndex = TrovaPosizioneRegimeFiscaleInCombo(LeggiVarString("F_EsportazioneXML_RegimeFiscaleCedente"))

            If RegimeFiscaleCedente.Text = "" Then
                RegimeFiscaleCedente.Text = "RF01 - Ordinario"
            End If

            RegimeFiscale.Text = RegimeFiscaleCedente.Text

            RiferimentoAmministrazione.Text = LeggiVarString("F_EsportazioneXML_RiferimentoAmministrazione")
            ' Without a table row, the address comes from the configuration globals rather than
            ' from settings.
            IndirizzoCedente.Text = g_IndirizzoInseritoInConfigurazioni
            CapCedente.Text = g_CapInseritoInConfigurazioni
            ComuneCedente.Text = g_ComuneInseritoInConfigurazioni
            NazioneCedente.Text = "IT"
            IndirizzoStabileOrganizzazione.Text = LeggiVarString("F_EsportazioneXML_IndirizzoStabileOrganizzazione")
            CapStabileOrganizzazione.Text = LeggiVarString("F_EsportazioneXML_CapStabileOrganizzazione")
            ComuneStabileOrganizzazione.Text = LeggiVarString("F_EsportazioneXML_ComuneStabileOrganizzazione")
            NazioneStabileOrganizzazione.Text = UCase(LeggiVarString("F_EsportazioneXML_NazioneStabileOrganizzazione"))
            Ufficio.Text = LeggiVarString("F_EsportazioneXML_Ufficio")
            NumeroREA.Text = LeggiVarString("F_EsportazioneXML_NumeroREA")
            CapitaleSociale.Text = LeggiVarString("F_EsportazioneXML_CapitaleSociale")
            SocioUnico.Checked = Converti10(Val(LeggiVarString("F_EsportazioneXML_SocioUnico")))
            InLiquidazione.Checked = Converti10(Val(LeggiVarString("F_EsportazioneXML_InLiquidazione")))


            PersonaGiuridicaRappresentanteFiscale.Checked = Converti10(Val(LeggiVarString("F_EsportazioneXML_PersonaGiuridicaRappresentanteFiscale")))
            PersonaFisicaRappresentanteFiscale.Checked = Converti10(Val(LeggiVarString("F_EsportazioneXML_PersonaFisicaRappresentanteFiscale")))

            If PersonaGiuridicaRappresentanteFiscale.Checked = False And PersonaFisicaRappresentanteFiscale.Checked = False Then
                PersonaGiuridicaRappresentanteFiscale.Checked = True
            End If

            IDPaeseRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_IDPaeseRappresentanteFiscale")
            IDCodiceRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_IDCodiceRappresentanteFiscale")
            DenominazioneRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_DenominazioneRappresentanteFiscale")
            NomeRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_NomeRappresentanteFiscale")
            CognomeRappresentanteFiscale.Text = LeggiVarString("F_EsportazioneXML_CognomeRappresentanteFiscale")
            Art73.Checked = Converti10(LeggiVarInteger("F_EsportazioneXML_Art73"))

            CodiceCausalePagamentoRitenuta.Text = LeggiVarString("F_EsportazioneXML_CodiceCausalePagamentoRitenuta")
            CodiceCausalePagamentoEnasarco.Text = LeggiVarString("F_EsportazioneXML_CodiceCausalePagamentoEnasarco")

            ' Telephone and email have no settings entry, so they stay empty without the table
            ' row.
            Telefono.Text = ""
            Email.Text = ""

        End If

        ' Closing the reader here frees the shared connection for the document load that follows
        ' in Load.
        Ritorno.Close()

    End Sub

    ''' <summary>
    ''' Returns the index of the first combo item whose first four characters equal the first four
    ''' characters of TestoTMP, or 0 when none match. For example, both "RF01" and "RF01 -
    ''' Ordinario" match the item "RF01 - Ordinario". An empty TestoTMP matches no non-empty item
    ''' and so returns 0.
    ''' </summary>
    Public Function TrovaPosizioneRegimeFiscaleInCombo(ByVal TestoTMP As String) As Integer

        ' Errors inside the loop are skipped, so an unreadable item does not stop the search.
        On Error Resume Next

        Dim i As Integer

        ' The default of 0 means an unknown or empty code selects the first entry instead of
        ' leaving no selection.
        TrovaPosizioneRegimeFiscaleInCombo = 0

        For i = 0 To RegimeFiscaleCedente.Items.Count - 1
            If Mid(RegimeFiscaleCedente.Items(i), 1, 4) = Mid(TestoTMP, 1, 4) Then
                TrovaPosizioneRegimeFiscaleInCombo = i
                Exit Function
            End If
        Next i

        On Error GoTo 0

    End Function

End Class
