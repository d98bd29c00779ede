' Drives the document form through its lifetime: it opens, is resized, regains focus and closes.
' Load styles the grids, restores the user's saved search and field preferences, fills the lookup
' lists, and then opens either a requested document or a preselected document type. Shown sizes
' the window from a shared ini file. Activated consumes one-shot flags that other forms set while
' this one was in the background. TimerAvvio, started at the end of Load, sets the first focus and
' then stops itself. FormClosing persists preferences and sets flags so the document list and VAT
' register refresh. NonSalvareDimensioniFormInChiusura links Shown to FormClosing: Shown sets it
' when the form was opened from Banco or Evadi, and FormClosing then skips saving the window size.
Imports System
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Net.Mail
Imports System.Math
Imports BelneNix.DichiarazioniGenerali
Imports ActiveReports
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form


    Private Sub F_Documenti_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Starts from "save size on close"; the two early exits below switch it off for forms
        ' opened from another screen.
        NonSalvareDimensioniFormInChiusura = False

        '####################################################################
        'Form aperto da Banco

        If DichiarazioniGenerali.g_FormDocumentiApertoDaBanco = True Then
            ' The global flag is consumed here so that the next normal opening of the form is not
            ' treated as opened from Banco.
            DichiarazioniGenerali.g_FormDocumentiApertoDaBanco = False
            ' The size of a form opened this way is not written back when it closes, and the ini
            ' sizing below is skipped.
            NonSalvareDimensioniFormInChiusura = True
            Exit Sub
        End If

        '####################################################################
        'Form aperto da Evadi

        If DichiarazioniGenerali.g_FormDocumentiApertoDaEvadi = True Then
            ' Same one-shot handling as the Banco case: clear the flag, skip size saving, skip ini
            ' sizing.
            DichiarazioniGenerali.g_FormDocumentiApertoDaEvadi = False
            NonSalvareDimensioniFormInChiusura = True
            Exit Sub
        End If

        '####################################################################
        'Ingrandimento automatico della Windows (abilitando "full" nel file ResizeForm.ini)

        If System.IO.File.Exists(DichiarazioniGenerali.g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            ' "No" means a fixed size read from the form's own section of the ini. "Si" means
            ' maximise. Any other value, or a missing file, leaves the designer size.
            If LeggiSuIni(DichiarazioniGenerali.g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(DichiarazioniGenerali.g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(DichiarazioniGenerali.g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centres the form with integer division. For example, a working area 1080 high
                ' and a form 800 high give Top = 540 - 400 = 140.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - (Me.Height \ 2)
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - (Me.Width \ 2)
            ElseIf LeggiSuIni(DichiarazioniGenerali.g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If

    End Sub

    Private Sub F_Documenti_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        PosizionaComboTipoPrezzi()

        ' Column width grows one to one with the form width, beyond a base of 1030. A width of
        ' 1280 gives 250 and a width of 1600 gives 570.
        ColumnRiferimentoDocumento.Width = Me.Width - 1280 + 250

        ' GroupBox36 appears only when the form is wider than 1285. At exactly 1285 or narrower it
        ' stays hidden.
        If Me.Width > 1285 Then
            GroupBox36.Visible = True
        Else
            GroupBox36.Visible = False
        End If

    End Sub

    Private Sub F_Documenti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Reapplied on every activation so that tabbing never lands on the two scadenze mode
        ' options; Load sets the same values.
        ScadenzeManuali.TabStop = False
        ScadenzeAutomatiche.TabStop = False

        ' Each reload below runs only if another form raised its flag, and the flag is cleared
        ' right after. The reload therefore happens once per request, not on every activation.
        If DichiarazioniGenerali.g_RicaricaComboAgentiInDocumenti = True Then
            AggiornaSituazioneGroupBoxAgenti()
            DichiarazioniGenerali.g_RicaricaComboAgentiInDocumenti = False
        End If

        If AggiornaRiferimenti = True Then
            CaricaRiferimenti()
            AggiornaRiferimenti = False
        End If

        If AggiornaDescrizioneSpese = True Then
            CaricaDescrizioneSpese()
            AggiornaDescrizioneSpese = False
        End If

        If AggiornaComboAccompagnatori = True Then
            CaricaComboAccompagnatori()
            AggiornaComboAccompagnatori = False
        End If

        ' Coming back from the anagrafica screen, the record chosen there is loaded by index. An
        ' index of 0 means nothing was chosen, so nothing is loaded.
        If g_AnagraficaRichiamataDaDocumento = True Then
            If g_IndiceAnagrafica <> 0 Then
                IndiceAnagrafica.Text = g_IndiceAnagrafica
                CaricaDatiAnagrafica("Indice")
                g_IndiceAnagrafica = 0
            End If
        End If

        ' Cleared unconditionally, so a return with no selection does not leave the flag pending
        ' for a later activation.
        g_AnagraficaRichiamataDaDocumento = False

        ' The paste and cancel-paste buttons are shown exactly when an anagrafica has been copied,
        ' that is when the copied index is nonzero.
        If g_IndiceAnagraficaCopiata <> 0 Then
            IncollaAnagrafica.Visible = True
            AnnullaIncolla.Visible = True
        Else
            IncollaAnagrafica.Visible = False
            AnnullaIncolla.Visible = False
        End If

        ' Same focus rule as TimerAvvio_Tick. In the simplified invoice box the preferred ID field
        ' gets focus with the caret at its end. Otherwise a new document (Indice 0) focuses
        ' RagioneSociale if a code is filled, else CodiceAnagrafica, and a saved document focuses
        ' NumeroDocumento.
        If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then
            If PredefinitoPartitaIva.Checked = True Then
                PartitaIvaFatturaSemplificata.Focus()
                PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
            Else
                CodiceFiscaleFatturaSemplificata.Focus()
                CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
            End If
        Else
            If Val(Indice.Text) = 0 Then
                If CodiceAnagrafica.Text <> "" Then
                    RagioneSociale.Focus()
                Else
                    CodiceAnagrafica.Focus()
                End If
            Else
                NumeroDocumento.Focus()
            End If
        End If

        If ApertoFormQRCode = True Then
            CaricaDatiQRCodeInCampi()
            ApertoFormQRCode = False
        End If

        ' Both strings must be set. They hold the grid cell that was active when the article card
        ' was opened with F11.
        If ApertaSchedaArticoloDaRigheConF11Riga <> "" And ApertaSchedaArticoloDaRigheConF11Colonna <> "" Then
            Dim Colonna As Integer
            Dim Riga As Integer

            Riga = Val(ApertaSchedaArticoloDaRigheConF11Riga)
            Colonna = Val(ApertaSchedaArticoloDaRigheConF11Colonna)

            ' DataGridView.Item takes the column first and then the row. For example, stored
            ' values "2" and "5" select column 2 of row 5.
            Righe.CurrentCell = Righe.Item(Colonna, Riga)
            Righe.Focus()

            ' Reset so the cell is restored only once, on the first activation after the article
            ' card closes.
            ApertaSchedaArticoloDaRigheConF11Riga = ""
            ApertaSchedaArticoloDaRigheConF11Colonna = ""

        End If

        AggiornaGrigliaInfo()

    End Sub

    Private Sub TimerAvvio_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAvvio.Tick

        ' Focus is applied from a timer started at the end of Load, because focusing a control
        ' before the form is visible has no effect in WinForms.
        If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then
            If PredefinitoPartitaIva.Checked = True Then
                PartitaIvaFatturaSemplificata.Focus()
                PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
            Else
                CodiceFiscaleFatturaSemplificata.Focus()
                CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
            End If
        Else
            If Val(Indice.Text) = 0 Then
                If CodiceAnagrafica.Text <> "" Then
                    RagioneSociale.Focus()
                Else
                    CodiceAnagrafica.Focus()
                End If
            Else
                NumeroDocumento.Focus()
            End If
        End If

        ' One-shot: the timer stops after its first tick, so this focus logic runs once per
        ' opening.
        TimerAvvio.Stop()
        TimerAvvio.Enabled = False

    End Sub

    Private Sub F_Documenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Any error in the steps below is skipped and the next step still runs, so a failing save
        ' never blocks the form from closing.
        On Error Resume Next

        ChiudiForm(F_AnteprimaDiStampa)
        ChiudiForm(F_ImportaDaXML)

        ' These four search filters and the two default-ID choices are read back in Load, so the
        ' next opening starts with the same values.
        ScriviVarString("F_Documenti_Campo1", Campo1.Text)
        ScriviVarString("F_Documenti_Campo2", Campo2.Text)
        ScriviVarString("F_Documenti_Campo3", Campo3.Text)
        ScriviVarString("F_Documenti_Campo4", Campo4.Text)

        ' Booleans are stored as integers through ConvertiTrueFalse, and Load turns them back with
        ' Converti10.
        ScriviVarInteger("F_Documenti_PredefinitoPartitaIva", ConvertiTrueFalse(PredefinitoPartitaIva.Checked))
        ScriviVarInteger("F_Documenti_PredefinitoCodiceFiscale", ConvertiTrueFalse(PredefinitoCodiceFiscale.Checked))

        ' False unless Shown found the form opened from Banco or Evadi, in which case the window
        ' size is left as previously saved.
        If NonSalvareDimensioniFormInChiusura = False Then
            SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        End If

        g_AnagraficaRichiamataDaDocumento = False

        ' VB's And evaluates both sides. The list grid is refreshed now, and its Activated is also
        ' asked to refresh, only when a change was made and the list is open.
        If F_ElencoDocumenti.Visible = True And DocumentoModificato = True Then
            F_ElencoDocumenti.AggiornaGriglia()
            g_AggiornaF_ElencoDocumentiInActivated = True
        End If

        ' The VAT register is only flagged here; it does the refresh itself when it next reacts to
        ' the flag.
        If F_RegistroIva.Visible = True And DocumentoModificato = True Then
            g_AggiornaRegistroIvaPerModificaDocumento = True
        End If

        On Error GoTo 0

    End Sub

    Private Sub F_Documenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        '####################################################################
        'Loghi Versione di PROVA
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If

        Me.Text = "BelneNix    -    Documento"
        ' Kept as the base title so that code elsewhere in the form can restore it after changing
        ' Me.Text.
        TitoloFormDefault = Me.Text

        '####################################################################
        'Descrizione bottoni Form

        Dim Tip As New ToolTip

        Tip.SetToolTip(InserisciBanca, "Inserisci automaticamente la banca predefinita")
        Tip.SetToolTip(CancellaScadenzeVisualizzate, "Cancella tutte le scadenze associate al documento")
        Tip.SetToolTip(ApriSchedaAnagrafica, "Apri scheda anagrafica")
        Tip.SetToolTip(ApriPagamento, "Visualizza dettaglio pagamento selezionato")
        Tip.SetToolTip(SelezionaRitenute, "Imposta tutte le righe con ritenuta")
        Tip.SetToolTip(DeselezionaRitenute, "Imposta tutte le righe senza ritenuta")
        Tip.SetToolTip(SelezionaEvaso, "Imposta tutte le righe come evaso")
        Tip.SetToolTip(DeselezionaEvaso, "Imposta tutte le righe come non evaso")
        Tip.SetToolTip(ResetCampiAnagrafica, "Reset campi anagrafica")
        Tip.SetToolTip(ResetCampiDestinazione, "Reset campi destinazione")
        Tip.SetToolTip(QtaInserimentoArticoloInGriglia, "Quantità proposta per inserimento articoli")
        Tip.SetToolTip(CopiaInDestinazione, "Copia dati intestatario in dati destinazione")
        Tip.SetToolTip(CodiceDocumento, "Seleziona il tipo di documento")
        Tip.SetToolTip(AnnullaIncolla, "Annulla incolla anagrafica")
        Tip.SetToolTip(BloccaData, "Non resettare data ...")
        Tip.SetToolTip(LabelPrezzoUnitario, "Scorpora iva")
        Tip.SetToolTip(ResetCampiSpeseIncasso, "Cancella spese d'incasso")
        Tip.SetToolTip(VisualizzaMagazziniInRighe, "Visualizza codici magazzino in righe")
        Tip.SetToolTip(ComboPrezziIvaInclusa, "Tipo prezzi: Imponibili / Iva inclusa")
        Tip.SetToolTip(RitenutaSuSpese, "Calcola ritenuta su spese")
        Tip.SetToolTip(RitenutaPagata, "Imposta ritenuta come pagata")
        Tip.SetToolTip(SelezionaEnasarco, "Imposta tutte le righe con Enasarco")
        Tip.SetToolTip(DeselezionaEnasarco, "Imposta tutte le righe senza Enasarco")
        Tip.SetToolTip(EnasarcoPagato, "Imposta Enasarco come pagato")

        '####################################################################
        'Formattazione a Video

        Righe.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Righe.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Righe.DefaultCellStyle.ForeColor = Color.Black

        GrigliaScadenze.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaScadenze.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaScadenze.DefaultCellStyle.ForeColor = Color.Black

        GrigliaArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaArticoli.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaArticoli.DefaultCellStyle.ForeColor = Color.Black

        GrigliaRiferimenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaRiferimenti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaRiferimenti.DefaultCellStyle.ForeColor = Color.Black

        GrigliaTotaliImporti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTotaliImporti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTotaliImporti.DefaultCellStyle.ForeColor = Color.Black

        GrigliaTotaliQuantita.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTotaliQuantita.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTotaliQuantita.DefaultCellStyle.ForeColor = Color.Black

        GrigliaIvaDocumento.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaIvaDocumento.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaIvaDocumento.DefaultCellStyle.ForeColor = Color.Black

        GrigliaAltriDati.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAltriDati.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAltriDati.DefaultCellStyle.ForeColor = Color.Black

        ' Mandatory fields share one configured colour, and the comune lookup fields below share
        ' another.
        CodiceClienteFatturaSemplificata.BackColor = g_ColoreCampiObbligatori
        RagioneSocialeClienteFatturaSemplificata.BackColor = g_ColoreCampiObbligatori
        PECFatturaSemplificata.BackColor = g_ColoreCampiObbligatori
        CodiceUfficioFatturaSemplificata.BackColor = g_ColoreCampiObbligatori

        CodiceAnagrafica.BackColor = g_ColoreCampiObbligatori
        RagioneSociale.BackColor = g_ColoreCampiObbligatori
        LabelRagioneSociale.BackColor = g_ColoreCampiObbligatori

        Nome.BackColor = g_ColoreCampiObbligatori
        LabelNome.BackColor = g_ColoreCampiObbligatori

        Cognome.BackColor = g_ColoreCampiObbligatori
        LabelCognome.BackColor = g_ColoreCampiObbligatori

        CapTrovato.BackColor = g_ColoreCampiSelezioneComuni
        ComuneTrovato.BackColor = g_ColoreCampiSelezioneComuni
        ProvinciaTrovata.BackColor = g_ColoreCampiSelezioneComuni
        ComuniTrovati.BackColor = g_ColoreCampiSelezioneComuni
        CapTrovato2.BackColor = g_ColoreCampiSelezioneComuni
        ComuneTrovato2.BackColor = g_ColoreCampiSelezioneComuni
        ProvinciaTrovata2.BackColor = g_ColoreCampiSelezioneComuni
        ComuniTrovati2.BackColor = g_ColoreCampiSelezioneComuni

        VisualizzaColonneMovimentazioneArticoli = False

        ' Clearing both columns and rows first means that the table has exactly one Codice column,
        ' whatever it held before Load.
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Clear()
        DataTableArticoliDaImpostareComeDaRiallinare.TableName = "ArticoliDaImpostareComeDaRiallinare"
        DataTableArticoliDaImpostareComeDaRiallinare.Columns.Add("Codice", Type.GetType("System.String"))
        DataTableArticoliDaImpostareComeDaRiallinare.Rows.Clear()

        Peso.MaxLength = 7
        UMPeso.MaxLength = NumColPrezzoTotale

        ' The guard tells the combo's SelectedIndexChanged handler to skip its work while the
        ' default text is set programmatically. It is turned off right after.
        NonFareSelectIndexChangedComboPrezziIvaInclusa = True

        ComboPrezziIvaInclusa.Text = "Imponibile €"

        NonFareSelectIndexChangedComboPrezziIvaInclusa = False

        '####################################################################
        'Funzioni Righe

        FunzioniRighe.Text = "-----------------  Funzioni Righe"

        ' The labels control is hidden only for non-administrator users without the label-printing
        ' permission.
        If g_Utente <> "Amministratore" Then
            If g_PermessiStampaEtichette = False Then
                Etichette.Visible = False
            End If
        End If

        '####################################################################
        'Tab selezionato all'apertura

        TabControl1.SelectedTab = TabPage1

        '####################################################################
        'Test Enasarco

        AbilitaEnasarco.Enabled = g_AbilitaEnasarco
        ' The Enasarco option is enabled and its info label hidden together; when Enasarco is
        ' disabled globally, the info label shows instead.
        InfoEnasarco.Visible = Not g_AbilitaEnasarco

        ScadenzeManuali.TabStop = False
        ScadenzeAutomatiche.TabStop = False

        '####################################################################
        'Aggiornamento Automatico Anagrafica tramite Web Service

        If g_AggiornamentoDatiAnagraficaTramiteWebService = True Then
            ' With web-service updating on, the update button is shown and the Partita IVA label
            ' and box are narrowed to leave room for it. Otherwise the related timer is started.
            AggiornaAnagraficaWebService.Visible = True
            LabelPartitaIva.Width = 110
            PartitaIva.Width = 113
        Else
            TimerAggiornamentoAnagraficaTramiteWebService.Enabled = True
            TimerAggiornamentoAnagraficaTramiteWebService.Start()
        End If

        '####################################################################
        'Dimensionamento Iniziale Scadenze

        DimensionaGrigliaScadenze()

        '####################################################################
        'Dimensionamento Iniziale Altri Dati

        DimensionaGrigliaAltriDati()

        '####################################################################
        'Assegnazione label listino in uso

        If LeggiVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text) = "" Then
            ' The key includes the current document code, so each document type keeps its own
            ' price list. A type with no value gets "Vendita 1", which also shows in the label as
            ' Listino in uso: " Vendita 1 ".
            ScriviVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text, "Vendita 1")
        End If
        LabelListinoInUso.Text = "Listino in uso: " & Chr(34) & " " & LeggiVarString("F_Documenti_ListinoInUso" & CodiceDocumento.Text) & " " & Chr(34)

        '####################################################################
        'Assegnazione label campo altro

        If LeggiVarString("LabelCampoAltro_Anagrafica") <> "" Then
            ' Without a saved custom caption, the designer text of LabelCampoAltro is kept.
            LabelCampoAltro.Text = LeggiVarString("LabelCampoAltro_Anagrafica") & " ..."
        End If

        AggiornaLabelAnnoNumerazione()

        '####################################################################
        'Magazzini

        CaricaMagazzini()
        ' The warehouse combo is editable only when more than one warehouse exists. Otherwise it
        ' is locked and its label is greyed.
        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If

        '####################################################################
        'Caricamento Tutto

        LabelCampo1.Text = g_NomeCampo1Articolo
        LabelCampo2.Text = g_NomeCampo2Articolo
        LabelCampo3.Text = g_NomeCampo3Articolo
        LabelCampo4.Text = g_NomeCampo4Articolo

        CaricaComboArticoli()

        ' Raised while the saved filter texts are restored, so the TextChanged handlers don't
        ' refresh the article grid four times during Load.
        NonEseguireAggiornaGrigliaArticoliInLoad = True
        Campo1.Text = LeggiVarString("F_Documenti_Campo1")
        Campo2.Text = LeggiVarString("F_Documenti_Campo2")
        Campo3.Text = LeggiVarString("F_Documenti_Campo3")
        Campo4.Text = LeggiVarString("F_Documenti_Campo4")
        NonEseguireAggiornaGrigliaArticoliInLoad = False

        CercaIniziali.Checked = Converti10(LeggiVarInteger("F_Documenti_CercaIniziali"))
        CercaInQualunqueParte.Checked = Converti10(LeggiVarInteger("F_Documenti_CercaInQualunqueParte"))

        ' At least one search mode must be on, so CercaIniziali becomes the default when neither
        ' was saved as checked.
        If CercaIniziali.Checked = False And CercaInQualunqueParte.Checked = False Then CercaIniziali.Checked = True

        QtaInserimentoArticoloInGriglia.Text = FormatNumber(LeggiVarDouble("F_Documenti_QtaInserimentoArticoloInGriglia"), DecimaliQtaDocumento)

        ' A stored quantity of 0, as when nothing was ever saved, falls back to 1, formatted with
        ' the document's quantity decimals.
        If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) = 0 Then
            QtaInserimentoArticoloInGriglia.Text = FormatNumber(1, DecimaliQtaDocumento)
        End If

        ' Locks or unlocks the scadenze controls to match whichever mode option is already
        ' checked.
        If ScadenzeAutomatiche.Checked = True Then
            BloccaSbloccaScadenzeManualiAutomatiche("Automatica")
        Else
            BloccaSbloccaScadenzeManualiAutomatiche("Manuale")
        End If

        ImpostaComeFatturato.Checked = Converti10(LeggiVarInteger("F_Documenti_ImpostaComeFatturato"))
        NascondiPrezzoDiAcquisto.Checked = Converti10(LeggiVarInteger("F_Documenti_NascondiPrezzoDiAcquisto"))

        PredefinitoPartitaIva.Checked = Converti10(LeggiVarInteger("F_Documenti_PredefinitoPartitaIva"))
        PredefinitoCodiceFiscale.Checked = Converti10(LeggiVarInteger("F_Documenti_PredefinitoCodiceFiscale"))

        ' One of the two preferred-ID options must be selected, so Partita IVA is the default when
        ' neither was saved as checked.
        If PredefinitoPartitaIva.Checked = False And PredefinitoCodiceFiscale.Checked = False Then PredefinitoPartitaIva.Checked = True

        PredefinitoPartitaIva.TabStop = False
        PredefinitoCodiceFiscale.TabStop = False

        DimensionaGrigliaTotaliImporti()
        DimensionaGrigliaTotaliQuantita()

        CaricaDocumenti()
        CaricaTipoDocumento()
        CaricaSerie()
        CaricaCodiciBanche()
        CaricaPagamenti()
        CaricaCombo()
        CaricaAutomezzi()
        CaricaCommesse()

        ' New documents start dated today, and the document number and the conversion number are
        ' proposed after their dates are set.
        DataDocumento.Text = Now.Date
        DataRiferimentoEnasarco.Text = Now.Date
        ProponiNumeroDocumento()

        DataDocumentoTrasforma.Text = Now.Date
        ProponiNumeroDocumentoTrasforma()

        AggiornaGrigliaIva()

        PulisciGrigliaRighe()

        ' An automatic anagrafica code is proposed only when the setting is on and the document
        ' type is not Autofattura.
        If g_ProponiCodiceAnagraficaAutomaticamente = True Then
            If TipologiaParametriDocumento.Text <> "Autofattura" Then
                CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
            End If
        End If

        ' Without any configured document type the form cannot work. The user is warned and the
        ' form is closed.
        If ControllaEsistenzaDocumentiConfigurati() = False Then
            MsgBox("Attenzione nessun documento configurato, impossibile accedere!", MsgBoxStyle.Critical)
            Me.Close()
        End If

        PulisciGrigliaRighe()

        Righe.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DimensionaGrigliaRiferimenti()

        AggiornaSituazioneGroupBoxAgenti()

        '####################################################################
        'Gestione richiamo documento da Gestione Listini

        If g_IndiceDocumento <> 0 Then
            PulisciCampi()
            Indice.Text = g_IndiceDocumento
            CaricaDocumento()
            g_IndiceDocumento = 0
        Else
            If g_CodiceDocumentoSelezionatoInGrigliaAvvio <> "" Then
                CodiceDocumento.Text = g_CodiceDocumentoSelezionatoInGrigliaAvvio
                Doc.SelectedIndex = CodiceDocumento.SelectedIndex
                g_CodiceDocumentoSelezionatoInGrigliaAvvio = ""
            End If
        End If

        ' Starts the one-shot focus timer; see TimerAvvio_Tick.
        TimerAvvio.Start()

        '####################################################################
        'Verifica Configurazione Numerazione

        If NumeroDocumenti("Tutti", 0) = 0 Then
            TimerTooltipNumerazione.Enabled = True
            TimerTooltipNumerazione.Start()
        End If

        '####################################################################
        'Visualizzazione Modalita Prezzi

        If IvaInclusa.Checked = True Then
            LabelModalitaPrezzi.Text = Chr(34) & "IVA INCLUSA" & Chr(34)
        Else
            LabelModalitaPrezzi.Text = Chr(34) & "IVA ESCLUSA" & Chr(34)
        End If

        '####################################################################
        'Aggiornamento griglie

        AggiornaGrigliaTotali()
        DimensionaGrigliaRighe()
        AggiornaGrigliaInfo()

        CaricaComboAccompagnatori()
        CaricaVettori()

        ' For this specific configured Partita IVA, the document number and the customer-type
        ' options are locked.
        If g_PartitaIvaInseritaInConfigurazioni = "12345678901" Then
            NumeroDocumento.Enabled = False
            PubblicaAmministrazione.Enabled = False
            UtentePrivato.Enabled = False
            AziendaPrivata.Enabled = False
        End If

        '####################################################################
        'Visibilita pulsante lucidatrice

        If g_PartitaIvaInseritaInConfigurazioni = "12345678902" Or g_PartitaIvaInseritaInConfigurazioni = "12345678903" Or g_PartitaIvaInseritaInConfigurazioni = "12345678904" Then
            LucidatriceLPL80108ToolStripMenuItem.Visible = True
            ToolStripMenuItem4.Visible = True
        End If

        ' Reset last so that the loading steps above, which fill many fields, never leave the form
        ' marked as modified or F4 as pressed.
        CliccatoF4 = False
        KeyPreview = False
        Modificato = False

    End Sub

End Class
