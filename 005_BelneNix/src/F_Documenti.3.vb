' Manages the warehouse and validation side of the document form. CaricaMagazzini fills two
' parallel combo boxes, one for warehouse codes and one for descriptions, which the two
' SelectedIndexChanged handlers keep matched by index. AggiornaLabelAnnoNumerazione adds a year
' suffix after the document number, following the numbering format. ControllaCampi must return
' True before a document is accepted; it relies on SommaImportiScadenze to check manual due dates
' against the totals. PulisciCampi resets the whole form for a new document, and the
' PulisciCampiPerOFT and NonPulireNumeroDocumentoEDataDocumento flags decide which header,
' customer and payment data are kept.
Imports ActiveReports.Document
Imports ActiveReports
Imports System.Data.SqlTypes
Imports System.Web

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds both warehouse combos from scratch so that item N of CodiceMagazzino always matches
    ''' item N of Magazzino; the two selection handlers below depend on this pairing.
    ''' </summary>
    Public Sub CaricaMagazzini()
        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()
        ' With several warehouses, VMagazzini is read from row 1, with the code in column 1 and
        ' the description in column 2. Loading stops at the first empty code or once the index
        ' passes NumColSeriale. The current global warehouse is then shown as the selected text.
        If g_EsistenzaPiuMagazzini = True Then
            Dim Indice As Integer = 1
            Do
                If VMagazzini(Indice, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(Indice, 1))
                    Magazzino.Items.Add(VMagazzini(Indice, 2))
                Else
                    Exit Do
                End If
                Indice += 1
            Loop While Indice <= NumColSeriale
            CodiceMagazzino.Text = g_CodiceMagazzino
            Magazzino.Text = g_DescrizioneMagazzino
        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
            CodiceMagazzino.Text = g_CodiceMagazzino
            Magazzino.Text = g_DescrizioneMagazzino
        End If
    End Sub

    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged
        ' Copies the code at the same index, which relies on the parallel lists built by
        ' CaricaMagazzini.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
        ' When the article panel is open, the article grid is reloaded for the new warehouse and
        ' the current search is applied again.
        If GroupBoxArticoli.Visible = True Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        Else
            ' Outside the article view, the warehouse of the existing rows is updated unless
            ' NonChiedereDiModificareIMgazziniDiOgniArticolo is set.
            If Not NonChiedereDiModificareIMgazziniDiOgniArticolo Then
                CambiaMagazziniInRighe()
            End If
        End If
        ' Any warehouse change marks the document as modified, whichever branch ran.
        Modificato = True
    End Sub

    Private Sub CodiceMagazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        ' Mirror of the handler above: the description follows the chosen code by index.
        Magazzino.Text = Magazzino.Items(CodiceMagazzino.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Sets the year suffix shown after the document number from the date in DataDocumento. If the
    ''' date is not valid, the label is left as it was. A numbering format other than the three
    ''' listed also leaves it unchanged.
    ''' </summary>
    Public Sub AggiornaLabelAnnoNumerazione()
        If Not IsDateCris(DataDocumento.Text) Then
            Exit Sub
        End If
        Select Case g_FormatoNumerazioneDocumenti
            Case "N.ro"
                LabelAnnoNumerazione.Text = ""
                LabelAnnoNumerazione.Visible = False
            Case "N.ro/AAAA"
                'facendo una fattura col numero 9000 e data 10/02/2015 se inserisco data sego 31/12/2015 mi rimette tutto a zero se in questo if ci metto annonumerazioneconcatenata.checked
                If Not LabelNumeroDocumento.Text = "Prot." Then
                    ' For example, a date in 2015 gives "/2015".
                    LabelAnnoNumerazione.Text = "/" & Year(DateValue(DataDocumento.Text))
                    LabelAnnoNumerazione.Visible = True
                Else
                    LabelAnnoNumerazione.Visible = False
                End If

            Case "N.ro/AA"
                If Not LabelNumeroDocumento.Text = "Prot." Then
                    ' Mid takes the year text from its third character onward, so 2015 gives
                    ' "/15".
                    LabelAnnoNumerazione.Text = "/" & Mid(Year(DateValue(DataDocumento.Text)), 3, 4)
                    LabelAnnoNumerazione.Visible = True
                Else
                    LabelAnnoNumerazione.Visible = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The suffix depends on the number label text ("Prot." hides it), so it is recomputed whenever
    ''' that label changes.
    ''' </summary>
    Private Sub LabelNumeroDocumento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelNumeroDocumento.TextChanged
        AggiornaLabelAnnoNumerazione()
    End Sub

    ''' <summary>
    ''' Checks the form in a fixed order. Each failure shows a message, moves focus to the field at
    ''' fault and sets the result to False. Most checks are ElseIf branches, so usually only the
    ''' first problem is reported.
    ''' </summary>
    Public Function ControllaCampi() As Boolean
        Dim Acconto As Double
        ControllaCampi = True
        ' The amounts are read once here because the deposit and the net amount are reused by the
        ' due-date checks further down.
        Acconto = ConvertiInNumero(ImportoAcconto.Text)
        Dim NettoDaPagareNum As Double
        NettoDaPagareNum = ConvertiInNumero(NettoDaPagare.Text)

        If Trim$(CodiceDocumento.Text) = "" Then
            MsgBox("Attenzione, selezionare il tipo di documento da creare!", MsgBoxStyle.Critical)
            CodiceDocumento.Focus()
            ControllaCampi = False
        ElseIf Trim$(TipoDocumento.Text) = "" Then
            MsgBox("Attenzione, selezionare il tipo di documento da creare!", MsgBoxStyle.Critical)
            TipoDocumento.Focus()
            ControllaCampi = False
        ElseIf Not IsDateCris(DataDocumento.Text) Then
            MsgBox("Attenzione, data documento non corretta!", MsgBoxStyle.Critical)
            DataDocumento.Focus()
            ControllaCampi = False
        ElseIf Val(NumeroDocumento.Text) <= 0 Then
            MsgBox("Attenzione, numero documento non corretto!", MsgBoxStyle.Critical)
            NumeroDocumento.Focus()
            ControllaCampi = False
        ElseIf (Not Trim$(RagioneSociale.Text) = "") And (Trim$(CodiceAnagrafica.Text) = "") Then
            MsgBox("Attenzione, inserire il codice anagrafica!", MsgBoxStyle.Critical)
            CodiceAnagrafica.Focus()
            ControllaCampi = False
        ElseIf (Not ConvertiInNumero(ImportoSpese.Text) = 0) And (Trim$(DescrizioneSpese.Text) = "") Then
            MsgBox("Attenzione, inserire una descrizione per le 'Spese'!", MsgBoxStyle.Critical)
            ControllaCampi = False
            DescrizioneSpese.Focus()
        ElseIf (Not Acconto = 0) And (Trim$(DescrizioneAcconto.Text) = "") Then
            MsgBox("Attenzione, inserire una descrizione per 'Acconto'!", MsgBoxStyle.Critical)
            ControllaCampi = False
            DescrizioneAcconto.Focus()
        ElseIf (Not ConvertiInNumero(ImportoBollo.Text) = 0) And (Trim$(DescrizioneBollo.Text) = "") Then
            MsgBox("Attenzione, inserire una descrizione per il 'Bollo'!", MsgBoxStyle.Critical)
            ControllaCampi = False
            DescrizioneBollo.Focus()
        ElseIf (Not ConvertiInNumero(ImportoSottraiAggiungi.Text) = 0) And (Trim$(DescrizioneSottraiAggiungi.Text) = "") Then
            MsgBox("Attenzione, inserire una descrizione per 'Anticipazioni / Incentivo'!", MsgBoxStyle.Critical)
            ControllaCampi = False
            DescrizioneSottraiAggiungi.Focus()
        ElseIf (Not ConvertiInNumero(ImportoSottraiAggiungi.Text) = 0) And (TipoSottraiAggiungi.Text = "") Then
            MsgBox("Attenzione, selezionare il tipo di operazione per 'Anticipazioni / Incentivo'!", MsgBoxStyle.Critical)
            ControllaCampi = False
            TipoSottraiAggiungi.Focus()
        Else
            ' Side effect of a successful check: with no advance or incentive amount, its type and
            ' description are blanked so no stray values are kept.
            If (ConvertiInNumero(ImportoSottraiAggiungi.Text) = 0) Then
                TipoSottraiAggiungi.Text = ""
                DescrizioneSottraiAggiungi.Text = ""
            End If
            ' Documents from third parties and self-invoices need at least one row in the
            ' references grid. Only the third-party case also switches to the references tab.
            If DaTerzi.Checked = True And GrigliaRiferimenti.RowCount = 0 Then
                MsgBox("Attenzione, inserire correttamente il riferimento al documento del fornitore!", MsgBoxStyle.Critical)
                TabBancaPagamento.SelectedTab = TabPageRiferimenti
                RiferimentoDocumento.Focus()
                ControllaCampi = False
            ElseIf TipologiaParametriDocumento.Text = "Autofattura" And GrigliaRiferimenti.RowCount = 0 Then
                MsgBox("Attenzione, inserire correttamente il riferimento al documento del fornitore!", MsgBoxStyle.Critical)
                RiferimentoDocumento.Focus()
                ControllaCampi = False
            Else
                ' Manual due dates must add up, after both sides are rounded to g_DecimaliValuta
                ' decimals. A mismatch sets False but does not stop the checks below, so a second
                ' message can follow.
                If UtilizzaScadenzeManuali.Checked = True Then
                    If NettoDaPagareNum > 0 Then
                        'if NettoDaPagareNum > 0 then avevo messo perchè tutte situazioni in cui 
                        ' ma ho pensato che va bene che ci sia comunque il controllo sullo scostamento del documento
                        If Not SommaImportiScadenze() = FormatNumber(NettoDaPagareNum - Acconto, g_DecimaliValuta) Then
                            MsgBox("Attenzione, la somma degli importi delle scadenze non corrisponde al netto da pagare!", MsgBoxStyle.Critical)
                            ControllaCampi = False
                        End If
                    Else
                        ' With no positive net to pay, the target is the OFT total when ModelloX
                        ' is checked, otherwise the document total minus the deposit.
                        If ModelloX.Checked = True Then
                            If Not SommaImportiScadenze() = FormatNumber(ConvertiInNumero(TotaleOFT.Text), g_DecimaliValuta) Then
                                MsgBox("Attenzione, la somma degli importi delle scadenze non corrisponde al totale del documento!", MsgBoxStyle.Critical)
                                ControllaCampi = False
                            End If
                        Else
                            'questo if viene eseguito solo quando si "scontano" tutte le scadenze con acconto, pertanto anche la somma presente nel totale
                            'documento dovra essere corretta in tal senso
                            If Not SommaImportiScadenze() = FormatNumber(ConvertiInNumero(TotaleDocumento.Text) - Acconto, g_DecimaliValuta) Then
                                MsgBox("Attenzione, la somma degli importi delle scadenze non corrisponde al totale del documento!", MsgBoxStyle.Critical)
                                ControllaCampi = False
                            End If
                        End If
                    End If
                End If
                ' Collection expenses need both a description and an amount, or neither. For
                ' example, description "Incasso" with amount 0 fails and focus goes to the amount.
                If (Trim$(DescrizioneSpeseIncasso.Text) = "" And Not ConvertiInNumero(ImportoSpeseIncasso.Text) = 0) Or (Not Trim$(DescrizioneSpeseIncasso.Text) = "" And ConvertiInNumero(ImportoSpeseIncasso.Text) = 0) Then
                    MsgBox("Attenzione, valorizzare sia la descrizione che l'importo delle spese d'incasso!", MsgBoxStyle.Critical)
                    If DescrizioneSpeseIncasso.Text = "" Then
                        DescrizioneSpeseIncasso.Focus()
                    End If
                    If ConvertiInNumero(ImportoSpeseIncasso.Text) = 0 Then
                        ImportoSpeseIncasso.Focus()
                    End If
                    ControllaCampi = False
                ElseIf (Not ConvertiInNumero(ImportoSpeseIncasso.Text) = 0) And (CodiceIvaSpeseIncasso.Text = "") Then
                    MsgBox("Attenzione, valorizzare il codice iva delle spese d'incasso!", MsgBoxStyle.Critical)
                    CodiceIvaSpeseIncasso.Focus()
                    ControllaCampi = False
                Else
                    ' When Enasarco is enabled, a bad reference date ends the function at once,
                    ' skipping the simplified-invoice check.
                    If AbilitaEnasarco.Checked = True Then
                        If IsDateCris(DataRiferimentoEnasarco.Text) = False Then
                            MsgBox("Attenzione, valorizzare in modo corretto la data di riferimento per il calcolo dell'Enasarco!", MsgBoxStyle.Critical)
                            DataRiferimentoEnasarco.Focus()
                            ControllaCampi = False
                            Exit Function
                        End If
                    End If
                    ' For simplified invoices, at least one of tax code or VAT number is required.
                    ' Focus goes to whichever field PredefinitoPartitaIva marks as the default,
                    ' with the caret at the end.
                    If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then
                        If CodiceFiscaleFatturaSemplificata.Text = "" And PartitaIvaFatturaSemplificata.Text = "" Then
                            MsgBox("Attenzione, inserire la partita iva o il codcodice fiscale del cliente!", MsgBoxStyle.Critical)
                            If PredefinitoPartitaIva.Checked = True Then
                                PartitaIvaFatturaSemplificata.Focus()
                                PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
                            Else
                                CodiceFiscaleFatturaSemplificata.Focus()
                                CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
                            End If
                            ControllaCampi = False
                        End If
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Adds up the displayed text of column 1 in every due-date row and rounds the sum to
    ''' g_DecimaliValuta decimals. An empty grid gives 0. For example, 100.004 and 50 with two
    ''' decimals give 150.00.
    ''' </summary>
    Public Function SommaImportiScadenze() As Double
        Dim Indice As Integer
        Dim SommaImporti As Double
        For Indice = 0 To GrigliaScadenze.RowCount - 1
            SommaImporti = SommaImporti + ConvertiInNumeroPerDB(GrigliaScadenze.Rows(Indice).Cells(1).FormattedValue)
        Next
        SommaImportiScadenze = FormatNumber(SommaImporti, g_DecimaliValuta)
    End Function

    ''' <summary>
    ''' Resets the form for a new document. When PulisciCampiPerOFT is set, the number, dates,
    ''' customer, payment, agent, banks, due dates and references are kept. Totals, transport,
    ''' destination, carrier, withholding and row data are always cleared.
    ''' </summary>
    Public Sub PulisciCampi()
        Viewer1.Visible = False
        VisualizzaAnteprima.Checked = False
        DocumentoBloccato.Checked = False
        CalcolaGuadagnoToolStripMenuItem.Enabled = False
        ' The table of articles to be realigned is rebuilt empty with the single column Codice.
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", GetType(String))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()
        TempoRegistrazione.Text = "0.00"


        If PulisciCampiPerOFT = False Then
            Indice.Text = ""
            If NonPulireNumeroDocumentoEDataDocumento = False Then NumeroDocumento.Text = ""
            ' The date goes back to today only if both the keep-number-and-date flag and
            ' BloccaData are off.
            If NonPulireNumeroDocumentoEDataDocumento = False Then If BloccaData.Checked = False Then DataDocumento.Text = Now.Date
            Riferimento.Text = ""
            DataRiferimento.Text = ""
            NumeroRiferimento.Text = ""
            Fatturato.Checked = False
            NoteDocumento.Text = ""
            PulisciCampiAnagrafica()
            CodicePagamento.Text = ""
            Pagamento.Text = ""
        End If

        CodiceMagazzino.Text = ""
        CreatoDa.Text = ""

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

        CodiceDestinazione.Text = ""
        RagioneSocialeDestinazione.Text = ""
        IndirizzoDestinazione.Text = ""
        CapDestinazione.Text = ""
        ComuneDestinazione.Text = ""
        ProvinciaDestinazione.Text = ""
        StatoDestinazione.Text = ""
        TelefonoDestinazione.Text = ""
        NoteDestinazione.Text = ""

        IndiceVettore.Text = ""
        CodiceVettore.Text = ""
        RagioneSocialeVettore.Text = ""
        IndirizzoVettore.Text = ""
        CapVettore.Text = ""
        ComuneVettore.Text = ""
        ProvinciaVettore.Text = ""
        PartitaIvaVettore.Text = ""
        NumeroIscrizioneAlboVettore.Text = ""

        CausaleFE.Text = ""

        TipoDato.Text = ""
        RiferimentoTesto.Text = ""
        RiferimentoNumero.Text = ""
        RiferimentoData.Text = ""


        TipoSottraiAggiungi.Text = ""
        DescrizioneSpese.Text = ""
        ImportoSpese.Text = ""
        IvaSpese.Text = ""
        DescrizioneBollo.Text = ""
        NumeroBollo.Text = ""
        ImportoBollo.Text = ""
        IvaBollo.Text = ""
        DescrizioneSottraiAggiungi.Text = ""
        ImportoSottraiAggiungi.Text = ""
        DescrizioneAcconto.Text = ""
        CodicePagamentoAcconto.Text = ""
        PagamentoAcconto.Text = ""
        ImportoAcconto.Text = ""


        GroupBoxRitenuta.Visible = False
        GroupBoxEnasarco.Visible = False
        LabelCalcoloEnasarco.Visible = False
        LabelCalcoloEnasarcoImporto.Visible = False
        LabelCalcoloRitenuta.Visible = False
        LabelCalcoloRitenutaImporto.Visible = False

        ' SplitPayment is made visible again for every type except these two; this method does not
        ' hide it for them.
        If Not TipologiaParametriDocumento.Text = "Fattura Conto Terzi" And Not TipologiaParametriDocumento.Text = "Integrazione" Then
            SplitPayment.Visible = True
        End If
        PercentualeRitenuta.Text = ""
        PercentualeCalcoloRitenuta.Text = ""
        TotaleRitenuta.Text = ""
        TotaleImponibileRitenuta.Text = ""
        AbilitaRitenuta.Checked = False
        PercentualeRitenuta.BackColor = Color.White
        PercentualeCalcoloRitenuta.BackColor = Color.White

        DataRiferimentoEnasarco.Text = ""
        PercentualeEnasarco.Text = ""
        PercentualeCalcoloEnasarco.Text = ""
        TotaleEnasarco.Text = ""
        TotaleImponibileEnasarco.Text = ""
        AbilitaEnasarco.Checked = False
        PercentualeEnasarco.BackColor = Color.White
        PercentualeCalcoloEnasarco.BackColor = Color.White

        AbilitaScontoNettoDaPagare.Checked = False
        PercentualeScontoNettoDaPagare.Text = ""

        SelezionaEnasarco.Enabled = False
        DeselezionaEnasarco.Enabled = False
        SelezionaRitenute.Enabled = False
        DeselezionaRitenute.Enabled = False

        ' The Enasarco and withholding running totals for the year and registry are reset so
        ' amounts from the previous document are not carried over.
        TotaleEnasarcoAnnoAnagrafica = 0
        TotaleRitenutaAnnoAnagrafica = 0

        AbilitaEnasarco.Enabled = g_AbilitaEnasarco
        InfoEnasarco.Visible = Not g_AbilitaEnasarco
        ' This must come after the date reset above, so the Enasarco reference date starts
        ' from the document date actually in use; and after the percentages are cleared with it
        ' and AbilitaEnasarco.Enabled is set, as its TextChanged proposes the year's percentages.
        DataRiferimentoEnasarco.Text = DataDocumento.Text

        CreateOModificateSchedeArticoliInDocumento = False
        SplitPayment.Checked = False

        NascondiScadenzeInStampa.Checked = False

        ComboRiferimentoDocumento.Text = ""

        If PulisciCampiPerOFT = False Then
            Agente.Text = ""
            CodiceAgente.Text = ""
            PercentualeProvvigioneAgente.Text = ""
            TipoPercentualeAgente.Text = ""
            EsistenzaProvvigioniPerGruppo.Checked = False
        End If
        TotaleImponibile.Text = ""
        TotaleIva.Text = ""
        TotaleDocumento.Text = ""
        NettoDaPagare.Text = ""


        LabelProgressivoFE.Text = ""
        LabelProgressivoInvioFEInviato.Text = ""
        InfoRighe.Text = ""


        If PulisciCampiPerOFT = False Then
            PartitaIva.BackColor = Color.White
            CodiceFiscale.BackColor = Color.White
            ' For third-party documents the references tab is shown first, and any error while
            ' switching tabs is ignored; other documents open on the payment tab.
            If DaTerzi.Checked = True Then
                On Error Resume Next
                If Not TabBancaPagamento.SelectedTab.Name = "TabPageRiferimenti" Then
                    TabBancaPagamento.SelectedTab = TabPageRiferimenti
                End If
                On Error GoTo 0
            Else
                TabBancaPagamento.SelectedTab = TabPagePagamento
            End If

            Intestatario.Checked = True

        End If


        GroupBoxTrasformaIn.Visible = False
        GroupBoxListinoInUso.Visible = False

        ' The price-update option is switched back on only when it is visible.
        If AggiornaPrezziArticoli.Visible = True Then AggiornaPrezziArticoli.Checked = True

        VisualizzaNote.Text = "««                                           Note"
        VisualizzaNote.Font = New Font("Arial", 9, FontStyle.Regular)

        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
        If PulisciCampiPerOFT = False Then
            ChiudiCampiRiceraComuni()
            PulisciCampiBanca()
            PulisciCampiBancaCliente()
            PulisciCampiScadenze()
            DescrizioneSpeseIncasso.Text = ""
            ImportoSpeseIncasso.Text = ""
            CodiceIvaSpeseIncasso.Text = ""
            PulisciCampiDocumentiDiRiferimento()
            GrigliaRiferimenti.RowCount = 0
            ' The bank tabs are removed from TabControlVarie on reset, for both the company bank
            ' and the customer bank.
            TabControlVarie.TabPages.Remove(TabPageBanca)
            TabControlVarie.TabPages.Remove(TabPageBancaCliente)
        End If

        ' Payment parameters are loaded before the VAT labels and due-date fields are set up
        ' below.
        CaricaParametriPagamento()

        ' An empty CreaCreditoDebito hides the VAT due-date label and, further down, the due-date
        ' fields; otherwise the label shows deferred or immediate VAT depending on g_IvaPerCassa.
        If CreaCreditoDebito.Text = "" Then
            LabelEsigibilitaIva.Visible = False
            Label96.Visible = False
        Else
            If g_IvaPerCassa Then
                LabelEsigibilitaIva.Text = """DIFFERITA"""
            Else
                LabelEsigibilitaIva.Text = """IMMEDIATA"""
            End If
            LabelEsigibilitaIva.Visible = True
            Label96.Visible = True
        End If
        AggiornaCampoDataLiquidazioneIva()

        PulisciCampiRigheOFT()

        VisualizzaSeriali.Enabled = True
        VisualizzaMagazziniInRighe.Enabled = True
        VisualizzaLotti.Enabled = True
        VisualizzaSeriali.Checked = False
        VisualizzaMagazziniInRighe.Checked = False
        VisualizzaLotti.Checked = False
        DimensionaGrigliaRighe()
        AggiornaLabelInvioFE()

        TabControlTotali.SelectedTab = TabPageImporti
        AggiornaGrigliaTotali()
        GrigliaIvaDocumento.RowCount = 0
        ' The rows grid is left with exactly one empty row and no selection.
        Righe.RowCount = 1
        Righe.ClearSelection()
        ' The VAT-included default is stored per document code, so CodiceDocumento must already
        ' hold the right code when this runs.
        IvaInclusa.Checked = Converti10(LeggiVarInteger("F_Documenti_IvaInclusa_" & CodiceDocumento.Text))
        VisualizzaOpzioniDocumento.Image = ImmagineApriParametriDocumento.Image
        GroupBoxParametriDocumento.Visible = False
        KeyPreview = False
        If CreaCreditoDebito.Text = "" Then
            NascondiMostraCampiScadenze("Nascondi")
        Else
            NascondiMostraCampiScadenze("Mostra")
        End If
        If GrigliaIvaDocumento.ColumnCount > 0 Then GrigliaIvaDocumento.Columns(0).Width = 58
        PulisciSelezioniRichText()
        UtilizzaScadenzeManuali.Checked = False
        GroupBoxNoteDocumento.Visible = False
        GroupBoxDatiAccompagnatori.Visible = False
        GrigliaScadenze.RowCount = 0
        DimensionaGrigliaScadenze()
        TabControl1.SelectedTab = TabPage1
        AggiornaLabelAllegati()
        PulisciCampiCommessa()
        DimensionaGrigliaAltriDati()
        AggiornaGrigliaInfo()
        ' Runs last so that due-date fields are locked or unlocked for the state just reset, after
        ' the due-date grid has been emptied.
        BloccaSbloccaCampiScadenzeInBaseAlloStatoPagamento()

    End Sub

    ''' <summary>
    ''' Clears only the company bank fields; the tab itself is removed in PulisciCampi.
    ''' </summary>
    Public Sub PulisciCampiBanca()
        CodiceBanca.Text = ""
        Banca.Text = ""
        Agenzia.Text = ""
        Iban.Text = ""
        Bic.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the customer bank fields, which PulisciCampi clears only when PulisciCampiPerOFT is
    ''' off.
    ''' </summary>
    Public Sub PulisciCampiBancaCliente()
        DescrizioneBancaCliente.Text = ""
        AgenziaBancaCliente.Text = ""
        IbanBancaCliente.Text = ""
        BicBancaCliente.Text = ""
        NoteBancaCliente.Text = ""
    End Sub

End Class
