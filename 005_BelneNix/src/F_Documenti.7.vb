' Configures the document-entry form for the selected document type. It reads that type's row from
' an in-memory table of document types into checkboxes, text fields and global pricing variables.
' It then shows, hides, recolours and moves controls, menu items and tab pages to match.
' SettaParametriDocumento is the entry point: it calls CaricaParametriDocumento before any step
' that reads the loaded flags, and it calls ImpostaTabBancaPagamento, which calls
' InserisciRimuoviTabBanche for the bank tabs. The loaded checkbox states are shared between these
' methods, alongside per-document-code settings read and written through LeggiVar and ScriviVar
' calls, and TipoDocumentoCaricato holds the code last applied.
Partial Public Class F_Documenti
    Inherits Form


    ''' <summary>
    ''' Scans the document-type rows for the first whose Codice equals the given code and copies its
    ''' columns into the form; if no row matches, every control and global set in the loop keeps its
    ''' previous value. Flag columns pass through Val, which turns an empty or non-numeric cell into
    ''' 0, before Converti10; the percentage and price columns go through ConvertiInNumero into g_
    ''' globals.
    ''' </summary>
    Public Sub CaricaParametriDocumento(CodiceDocumentoTMP As String)

        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1

            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("Codice").ToString = CodiceDocumentoTMP Then
                Scarica.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("ScaricaMagazzino").ToString))
                Carica.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("CaricaMagazzino").ToString))
                Impegna.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("ImpegnaMagazzino").ToString))
                OrdinaPerCliente.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("OrdinaDaClienteMagazzino").ToString))
                OrdinaAFornitore.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("OrdinaAFornitoreMagazzino").ToString))
                Evaso.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("Evaso").ToString))
                Agenti.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("Agente").ToString))
                DaTerzi.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("DocumentoDaTerzi").ToString))
                DocumentoACliente.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("DocumentoACliente").ToString))
                DocumentoAFornitore.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("DocumentoAFornitore").ToString))
                CreaAutomaticamenteAnagraficaArticolo.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("CreaAutomaticamenteAnagraficaArticolo").ToString))
                AbilitaMessaggioFineDocumento.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("AbilitaMessaggioFineDocumento").ToString))
                DatiAccompagnatori.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("DatiAccompagnatori").ToString))
                EsportazioneXML.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("EsportazioneXML").ToString))
                Seriali.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("Seriali").ToString))
                TipologiaParametriDocumento.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("Tipologia").ToString
                SezioneTotaliInStampa.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("SezioneTotaliInStampa").ToString
                ' The six g_Aggiorna flags are read again in SettaParametriDocumento, where at
                ' least one set flag makes the AggiornaPrezziArticoli command visible.
                g_AggiornaAcquisto = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("AggiornaAcquisto").ToString))
                g_AggiornaVendita1 = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("AggiornaVendita1").ToString))
                g_AggiornaVendita2 = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("AggiornaVendita2").ToString))
                g_AggiornaVendita3 = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("AggiornaVendita3").ToString))
                g_AggiornaVendita4 = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("AggiornaVendita4").ToString))
                g_AggiornaVendita5 = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("AggiornaVendita5").ToString))

                g_PercentualeRicaricoAcquisto = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PercentualeRicaricoAcquisto").ToString)
                g_PercentualeRicaricoVendita1 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PercentualeRicaricoVendita1").ToString)
                g_PercentualeRicaricoVendita2 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PercentualeRicaricoVendita2").ToString)
                g_PercentualeRicaricoVendita3 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PercentualeRicaricoVendita3").ToString)
                g_PercentualeRicaricoVendita4 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PercentualeRicaricoVendita4").ToString)
                g_PercentualeRicaricoVendita5 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PercentualeRicaricoVendita5").ToString)

                g_PrezzoRicaricoAcquisto = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PrezzoRicaricoAcquisto").ToString)
                g_PrezzoRicaricoVendita1 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PrezzoRicaricoVendita1").ToString)
                g_PrezzoRicaricoVendita2 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PrezzoRicaricoVendita2").ToString)
                g_PrezzoRicaricoVendita3 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PrezzoRicaricoVendita3").ToString)
                g_PrezzoRicaricoVendita4 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PrezzoRicaricoVendita4").ToString)
                g_PrezzoRicaricoVendita5 = ConvertiInNumero(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("PrezzoRicaricoVendita5").ToString)

                Lotti.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("Lotti").ToString))
                CreaAutomaticamenteLotto.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("CreaAutomaticamenteLotto").ToString))
                InserisciCodiceArticoloFornitore.Checked = Converti10(Val(DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(I)("InserisciCodiceArticoloFornitore").ToString))
                ' Stops at the first match, so if several rows share a code only the first one is
                ' used.
                Exit For
            End If
        Next

        ' The mode is looked up from the form's CodiceDocumento.Text, not from CodiceDocumentoTMP,
        ' and runs whether or not a row matched; SettaParametriDocumento passes that same text, so
        ' on that path the two agree.
        CreaCreditoDebito.Text = DocumentoCreaDebitoCredito(CodiceDocumento.Text)


        ' Maps the mode text onto two checkboxes: "DebitoCredito" checks both, while an empty or
        ' unrecognised text clears both; InserisciRimuoviTabBanche later reads CreaDebito to
        ' decide on the client bank tab.
        Select Case CreaCreditoDebito.Text

            Case "Debito"
                Me.CreaDebito.Checked = True
                Me.CreaCredito.Checked = False

            Case "Credito"
                Me.CreaDebito.Checked = False
                Me.CreaCredito.Checked = True

            Case "DebitoCredito"
                Me.CreaDebito.Checked = True
                Me.CreaCredito.Checked = True

            Case Else
                Me.CreaDebito.Checked = False
                Me.CreaCredito.Checked = False

        End Select


    End Sub

    ''' <summary>
    ''' Applies the current document code to the whole form. Order matters: defaults are reset
    ''' first, CaricaParametriDocumento then loads the type's flags, and only afterwards do the
    ''' checks on DaTerzi, Seriali, Lotti, EsportazioneXML and the tipologia run, since they read
    ''' what that call loaded.
    ''' </summary>
    Public Sub SettaParametriDocumento()


        ' Parses as (TipoDocumentoCaricato = CodiceDocumento.Text) = True, so the method returns
        ' at once when the same code was already applied, avoiding a second layout pass and a
        ' reload of persisted settings.
        If TipoDocumentoCaricato = CodiceDocumento.Text = True Then
            Exit Sub
        End If

        ' Recorded before any other work, so a later call with this code is skipped even if this
        ' run stops partway.
        TipoDocumentoCaricato = CodiceDocumento.Text


        ' Resets the header groups to the normal layout; the simplified electronic invoice option
        ' then swaps the holder, job and destination groups and the QR code for the simplified
        ' holder group.
        GroupBoxIntestatarioFatturaSemplificata.Visible = False
        GroupBoxIntestatario.Visible = True
        GroupBoxCommessa.Visible = True
        GroupBoxDestinazione.Visible = True
        QRCode.Visible = True

        If TipoFatturaElettronicaSemplificata.Checked = True Then
            GroupBoxIntestatarioFatturaSemplificata.Visible = True
            GroupBoxIntestatario.Visible = False
            GroupBoxCommessa.Visible = False
            GroupBoxDestinazione.Visible = False
            QRCode.Visible = False

        End If

        ' Third-party invoice mode is switched off on every call and switched back on near the end
        ' only for "Fattura Conto Terzi" or "Integrazione", so moving to another type undoes it.
        ImpostaFatturaContoTerzi("Disattiva")

        ' The "Semplificato" model ticks ModelloX, which the block further down uses to hide the
        ' warehouse group and split payment.
        If ModelloDocumento.Text = "Semplificato" Then
            Me.ModelloX.Checked = True
            Me.StampaEtichetteToolStripMenuItem.Visible = False
            Me.CalcolaGuadagnoToolStripMenuItem.Visible = False
            Me.ImportaRigheDaExcelXMLToolStripMenuItem.Visible = False

        Else
            Me.ModelloX.Checked = False
            Me.StampaEtichetteToolStripMenuItem.Visible = True
            Me.CalcolaGuadagnoToolStripMenuItem.Visible = True
            Me.ImportaRigheDaExcelXMLToolStripMenuItem.Visible = True
        End If


        ' Must run before everything below, because the remaining checks read the checkboxes and
        ' tipologia text that this call fills in.
        CaricaParametriDocumento(CodiceDocumento.Text)
        CaricaTipoAnagraficaPredefinita()

        If DaTerzi.Checked = True Then
            Me.ToolStripMenuItem5.Visible = False
            Me.StampaFoglioAdesivoPerPaccoToolStripMenuItem.Visible = False
            Me.VisualizzaAnteprima.Visible = False
            Me.Esporta.Visible = False


        Else
            Me.ToolStripMenuItem5.Visible = True
            Me.StampaFoglioAdesivoPerPaccoToolStripMenuItem.Visible = True
            Me.VisualizzaAnteprima.Visible = True
            Me.Esporta.Visible = True
        End If

        ' Documents received from third parties take the separate incoming decimal settings for
        ' price and quantity; all others take the standard ones.
        If DaTerzi.Checked = False Then


            DecimaliPrezzoDocumento = g_DecimaliPrezzo
            DecimaliQtaDocumento = g_DecimaliQta
        Else


            DecimaliPrezzoDocumento = g_DecimaliPrezzoIngresso
            DecimaliQtaDocumento = g_DecimaliQtaIngresso
        End If




        If Me.ModelloX.Checked = True Then
            Me.GroupBoxMagazzino.Visible = False
            Me.Magazzino.Visible = False
            Me.SplitPayment.Visible = False
        Else
            Me.GroupBoxMagazzino.Visible = True
            Me.Magazzino.Visible = True
            Me.SplitPayment.Visible = True
        End If


        ' Called after CaricaParametriDocumento because it reads the tipologia, DaTerzi,
        ' EsportazioneXML and CreaDebito values loaded there.
        ImpostaTabBancaPagamento()

        ' The reference-printing choice is stored per document code, under keys such as
        ' "F_Documenti_" & code & "_StampaUltimoRiferimento".
        StampaUltimoRiferimento.Checked = Converti10(LeggiVarInteger("F_Documenti_" & CodiceDocumento.Text & "_StampaUltimoRiferimento"))
        StampaTuttiRiferimenti.Checked = Converti10(LeggiVarInteger("F_Documenti_" & CodiceDocumento.Text & "_StampaTuttiRiferimenti"))
        NonStampareRiferimenti.Checked = Converti10(LeggiVarInteger("F_Documenti_" & CodiceDocumento.Text & "_NonStampareRiferimenti"))

        ' When none of the three options is checked after reading, the last-reference option
        ' becomes the default, so at least one is selected.
        If StampaUltimoRiferimento.Checked = False And StampaTuttiRiferimenti.Checked = False And NonStampareRiferimenti.Checked = False Then
            StampaUltimoRiferimento.Checked = True
        End If



        If DatiAccompagnatori.Checked = True Then
            VisualizzaDatiAccompagnatori.Visible = True
        Else
            VisualizzaDatiAccompagnatori.Visible = False
        End If

        ' The invoiced panel appears only for a non-empty tipologia that is none of Fattura,
        ' Ricevuta Fiscale, Fattura Conto Terzi or Integrazione, and only when OrdinaAFornitore is
        ' unticked; a "Fattura" never shows it.
        If TipologiaParametriDocumento.Text <> "Fattura" And TipologiaParametriDocumento.Text <> "Ricevuta Fiscale" And TipologiaParametriDocumento.Text <> "" And OrdinaAFornitore.Checked = False And TipologiaParametriDocumento.Text <> "Fattura Conto Terzi" And TipologiaParametriDocumento.Text <> "Integrazione" Then
            PanelFatturato.Visible = True
        Else
            PanelFatturato.Visible = False
        End If

        ' TabPageBancaCliente is the same page InserisciRimuoviTabBanche inserts and removes; here
        ' only its caption follows the counterpart type.
        If DocumentoAFornitore.Checked = True Then
            TabPageBancaCliente.Text = "Banca Fornitore"
        Else
            TabPageBancaCliente.Text = "Banca Cliente"
        End If

        'nasconde campi scadenze se è entrata l'opzione non crea credito o debito
        If CreaCreditoDebito.Text = "" Then
            NascondiMostraCampiScadenze("Nascondi")
        Else
            NascondiMostraCampiScadenze("Mostra")

        End If

        If g_AggiornaAcquisto = True Or g_AggiornaVendita1 = True Or g_AggiornaVendita2 = True Or g_AggiornaVendita3 = True Or g_AggiornaVendita4 = True Or g_AggiornaVendita5 = True Then
            AggiornaPrezziArticoli.Visible = True
        Else
            AggiornaPrezziArticoli.Visible = False
        End If

        ' VAT chargeability is shown only when the document creates a credit or debit;
        ' g_IvaPerCassa chooses between "DIFFERITA" and "IMMEDIATA", with Chr(34) adding the
        ' double quotes around the word.
        If CreaCreditoDebito.Text = "" Then
            LabelEsigibilitaIva.Visible = False
            Label96.Visible = False
        Else
            If g_IvaPerCassa = True Then
                LabelEsigibilitaIva.Text = Chr(34) & "DIFFERITA" & Chr(34)
            Else
                LabelEsigibilitaIva.Text = Chr(34) & "IMMEDIATA" & Chr(34)
            End If


            LabelEsigibilitaIva.Visible = True
            Label96.Visible = True
        End If

        ' For third-party documents the number and date are greyed and the number label reads
        ' "Prot."; the other branch restores black text and copies the background colour of
        ' ComuniTrovati.
        If Me.DaTerzi.Checked = True Then
            Me.InformazioniRiferimento.Visible = True
            Me.Label1.Text = "(uso interno)"
            NumeroDocumento.BackColor = Color.WhiteSmoke
            DataDocumento.BackColor = Color.WhiteSmoke
            NumeroDocumento.ForeColor = Color.Gray
            DataDocumento.ForeColor = Color.Gray
            Me.SerieDocumento.ForeColor = Color.Gray
            LabelNumeroDocumento.Text = "Prot."

        Else
            Me.InformazioniRiferimento.Visible = False
            Me.Label1.Text = ""
            NumeroDocumento.BackColor = ComuniTrovati.BackColor
            DataDocumento.BackColor = ComuniTrovati.BackColor
            NumeroDocumento.ForeColor = Color.Black
            DataDocumento.ForeColor = Color.Black
            Me.SerieDocumento.ForeColor = Color.Black
            LabelNumeroDocumento.Text = "N°"
        End If


        AggiornaCampoDataLiquidazioneIva()


        ' Runs after the label text has been set, so the label matches the number field's width.
        LabelNumeroDocumento.Width = NumeroDocumento.Width


        ' Seeds the price list for this code with "Vendita 1" when the stored value is empty, so
        ' the label below never shows an empty name; for code "FT" the key is
        ' "F_Documenti_ListinoInUsoFT", with no separator.
        If LeggiVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text) = "" Then ScriviVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text, "Vendita 1")
        LabelListinoInUso.Text = "Listino in uso: " & Chr(34) & " " & LeggiVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text) & " " & Chr(34)


        AggiornaSituazioneGroupBoxAgenti()

        If Seriali.Checked = True Then
            Me.VisualizzaSeriali.Visible = True

            ' Any other value of g_NomeCodiceIdentificativoArticolo leaves the button's current
            ' caption unchanged.
            If g_NomeCodiceIdentificativoArticolo = "Seriale" Then Me.VisualizzaSeriali.Text = "Seriali"
            If g_NomeCodiceIdentificativoArticolo = "Matricola" Then Me.VisualizzaSeriali.Text = "Matricole"
            If g_NomeCodiceIdentificativoArticolo = "IMEI" Then Me.VisualizzaSeriali.Text = "IMEI"
        Else
            Me.VisualizzaSeriali.Visible = False
        End If

        If Lotti.Checked = True Then
            Me.VisualizzaLotti.Visible = True
        Else
            Me.VisualizzaLotti.Visible = False
        End If

        ' With serials or lots enabled, GroupBox33 is shown and GroupBox27 moves to (1, 71); the
        ' serials button takes its vertical position from NumColIvato and the lots button goes to
        ' y 51. With neither enabled, GroupBox27 moves to GroupBox33's location, taking the hidden
        ' box's place.
        If Seriali.Checked = True Or Lotti.Checked = True Then
            GroupBox33.Visible = True
            GroupBox27.Location = New Point(1, 71)
            If Seriali.Checked = True And Lotti.Checked = True Then
                VisualizzaSeriali.Location = New Point(1, NumColIvato)
                VisualizzaLotti.Location = New Point(1, 51)
            ElseIf Seriali.Checked = True And (Lotti.Checked = False) Then
                VisualizzaSeriali.Location = New Point(1, NumColIvato)
            Else
                VisualizzaLotti.Location = New Point(1, 51)
            End If


        Else
            GroupBox33.Visible = False
            GroupBox27.Location = GroupBox33.Location

        End If

        ' A self-invoice proposes its own holder record, locks the holder buttons and hides split
        ' payment and the automatic payment group, matching ImpostaTabBancaPagamento, which drops
        ' the payment tab for this type.
        If Me.TipologiaParametriDocumento.Text = "Autofattura" Then

            ProponiAnagraficaPerAutoFattura()
            Me.ApriSchedaAnagrafica.Enabled = False
            Me.ResetCampiAnagrafica.Enabled = False
            Me.SplitPayment.Visible = False

            Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Visible = False


        Else
            Me.ApriSchedaAnagrafica.Enabled = True
            Me.ResetCampiAnagrafica.Enabled = True
            ' Split payment comes back only when ModelloX is off, so this branch does not undo the
            ' hiding done for the simplified model.
            If ModelloX.Checked = False Then Me.SplitPayment.Visible = True
            Me.GroupBoxTipoPagamentoScadenzeAutomatiche.Visible = True
        End If


        ' The VAT-included setting is read per document code from the key
        ' "F_Documenti_IvaInclusa_" followed by the code.
        Me.IvaInclusa.Checked = Converti10(LeggiVarInteger("F_Documenti_IvaInclusa_" & CodiceDocumento.Text))

        If Me.EsportazioneXML.Checked = True Then
            LabelProgressivoFE.Visible = True
            GroupBoxStatoInvioFE.Visible = True
            InviaFatturaElettronica.Visible = True
        Else
            LabelProgressivoFE.Visible = False
            GroupBoxStatoInvioFE.Visible = False
            InviaFatturaElettronica.Visible = False
        End If

        ' Turns back on the third-party invoice mode switched off at the start, leaving it active
        ' only for these two tipologie.
        If TipologiaParametriDocumento.Text = "Fattura Conto Terzi" Or TipologiaParametriDocumento.Text = "Integrazione" Then
            ImpostaFatturaContoTerzi("Attiva")
        End If

        AggiornaGrigliaInfo()


    End Sub

    ''' <summary>
    ''' Rebuilds the TabBancaPagamento pages for the loaded type after removing TabPageBanca from
    ''' TabControlVarie; for a self-invoice that page stays removed, because
    ''' InserisciRimuoviTabBanche is called only in the other branch.
    ''' </summary>
    Public Sub ImpostaTabBancaPagamento()


        Dim MyDocumento As String
        MyDocumento = Me.TipologiaParametriDocumento.Text

        Dim MyDocumentoTerzi As Boolean
        MyDocumentoTerzi = DaTerzi.Checked

        If TabControlVarie.TabPages.Contains(TabPageBanca) = True Then TabControlVarie.TabPages.Remove(TabPageBanca)

        ' A self-invoice shows no payment tab; the references tab is put first, renamed for the
        ' supplier's reference document and selected.
        If MyDocumento = "Autofattura" Then
            If TabBancaPagamento.TabPages.Contains(TabPagePagamento) = True Then TabBancaPagamento.TabPages.Remove(TabPagePagamento)
            If TabBancaPagamento.TabPages.Contains(TabPageRiferimenti) = False Then TabBancaPagamento.TabPages.Insert(0, TabPageRiferimenti)
            TabPageRiferimenti.Text = " Documento di Riferimento del Fornitore "
            TabBancaPagamento.SelectedTab = TabPageRiferimenti

        Else
            ' Otherwise the order is payment at 0, references at 1 and, when XML export is on, the
            ' electronic invoicing page at 2; each insert is guarded by Contains, so repeated
            ' calls never add a page twice.
            If TabBancaPagamento.TabPages.Contains(TabPagePagamento) = False Then TabBancaPagamento.TabPages.Insert(0, TabPagePagamento)
            If TabBancaPagamento.TabPages.Contains(TabPageRiferimenti) = False Then TabBancaPagamento.TabPages.Insert(1, TabPageRiferimenti)
            If EsportazioneXML.Checked = True Then
                If TabBancaPagamento.TabPages.Contains(TabPageFatturazioneElettronica) = False Then TabBancaPagamento.TabPages.Insert(2, TabPageFatturazioneElettronica)
            Else
                TabBancaPagamento.TabPages.Remove(TabPageFatturazioneElettronica)

            End If
            ' Third-party documents also label the references tab for the supplier's document and,
            ' below, open on it instead of on the payment tab.
            If MyDocumentoTerzi = True Then
                TabPageRiferimenti.Text = " Documento di Riferimento del Fornitore "
            Else
                TabPageRiferimenti.Text = " Documenti di Riferimento "
            End If

            InserisciRimuoviTabBanche()

            ' NonCambiareTabPagamento lets a caller rebuild the tabs without changing which tab is
            ' selected.
            If NonCambiareTabPagamento = False Then
                If MyDocumentoTerzi = True Then
                    TabBancaPagamento.SelectedTab = TabPageRiferimenti

                Else
                    TabBancaPagamento.SelectedTab = TabPagePagamento

                End If
            End If

        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the two bank pages of TabControlVarie from the automatic-schedule option, the
    ''' payment type and CreaDebito. Both pages are removed first, so each path below starts with
    ''' neither present and inserts them from index 1 onward.
    ''' </summary>
    Public Sub InserisciRimuoviTabBanche()

        ' With On Error Resume Next any failing statement, such as an insert, is skipped and
        ' execution goes on with the next one; On Error GoTo 0 at the end restores normal error
        ' handling.
        On Error Resume Next

        ' Next insertion index in TabControlVarie; it starts at 1 and rises by one after
        ' TabPageBanca is inserted, so TabPageBancaCliente lands right after it.
        Dim Conta = 1

        If TabControlVarie.TabPages.Contains(TabPageBanca) = True Then
            TabControlVarie.TabPages.Remove(TabPageBanca)

        End If

        If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = True Then
            TabControlVarie.TabPages.Remove(TabPageBancaCliente)


        End If


        If ScadenzeAutomatiche.Checked = True Then

            ' Traces: Riba puts TabPageBanca at 1 and TabPageBancaCliente at 2; Bonifico puts
            ' TabPageBanca at 1 and, only with CreaDebito checked, TabPageBancaCliente at 2; any
            ' other type adds at most TabPageBancaCliente, at 1, again only with CreaDebito.
            If TipoPagamento.Text = "Riba" Or TipoPagamento.Text = "Bonifico" Then

                If TabControlVarie.TabPages.Contains(TabPageBanca) = False Then

                    TabControlVarie.TabPages.Insert(Conta, TabPageBanca)
                    Conta = Conta + 1

                End If

            End If

            If TipoPagamento.Text = "Riba" Then
                If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = False Then
                    TabControlVarie.TabPages.Insert(Conta, TabPageBancaCliente)


                End If

            Else


                If CreaDebito.Checked = True Then


                    If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = False Then

                        TabControlVarie.TabPages.Insert(Conta, TabPageBancaCliente)
                    End If

                Else

                    If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = True Then
                        TabControlVarie.TabPages.Remove(TabPageBancaCliente)

                    End If

                End If
            End If


        Else


            ' Without automatic schedules both bank pages are inserted at fixed indices 1 and 2,
            ' whatever the payment type or CreaDebito.
            If TabControlVarie.TabPages.Contains(TabPageBanca) = False Then
                TabControlVarie.TabPages.Insert(1, TabPageBanca)


            End If

            If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = False Then
                TabControlVarie.TabPages.Insert(2, TabPageBancaCliente)


            End If


        End If


        On Error GoTo 0

    End Sub

End Class
