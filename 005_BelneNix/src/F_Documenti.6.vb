' Fills the document form's type and lookup combos from the shared TabellaTipologieDocumenti
' table, from TabellaDatiCombo rows and from a per-user ini file, and keeps buttons and title in
' step with whether a saved record is loaded. CodiceDocumento and Doc are parallel lists, as are
' CodiceDocumentoTrasforma and DocTrasforma, so items must be added to each pair in the same order
' for index syncing to work. Changing the code text copies the matching row's fields through
' CaricaTipoDocumento. A confirmed selection change rebuilds the whole form. The Click handlers
' ask for confirmation when Modificato is set and record the answer in
' FareSelectionChangeTipoDocumento. NonFareSelectChangeTipoDocumento lets callers skip that
' rebuild.
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports BelneNix.FunzioniGenerali

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each lookup loader in turn. The last one, CaricaRiferimenti, keeps the typed text and
    ''' the unmodified state, so a refresh does not leave the document flagged as edited.
    ''' </summary>
    Public Sub CaricaCombo()
        CaricaIvaSpese()
        CaricaIvaSpeseIncasso()
        CaricaIvaBollo()
        CaricaDescrizioneAcconto()
        CaricaDescrizioneBollo()
        CaricaDescrizioneSottraiAggiungi()
        CaricaDescrizioneSpese()
        CaricaPagamentiAcconto()
        CaricaRiferimenti()

    End Sub
    ''' <summary>
    ''' Rebuilds the reference combo from the TabellaDatiCombo rows keyed to this combo, in
    ''' NumeroRiga order.
    ''' </summary>
    Public Sub CaricaRiferimenti()
        Dim BloccaSubito As Boolean
        Dim cmd As New MySqlCommand
        Dim rs As MySqlDataReader
        Dim Testo As String

        ' Remembers whether the document was unmodified before the reload. Clearing and re-setting
        ' the combo text may mark it as changed, so Modificato is put back to False at the end
        ' only in that case. A document that was already modified stays modified.
        If Modificato = False Then BloccaSubito = True
        ' The typed text is saved before Items.Clear and restored after the list is rebuilt, even
        ' when the value is no longer among the items.
        Testo = ComboRiferimentoDocumento.Text
        ComboRiferimentoDocumento.Text = ""
        ComboRiferimentoDocumento.Items.Clear()
        ' A single blank entry comes first, so the user can choose no reference.
        ComboRiferimentoDocumento.Items.Add("")

        ' The query text is kept in the shared g_Comando and runs on the shared ConnessioneDB.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'F_Documenti_ComboRiferimentoDocumento' ORDER BY NumeroRiga"
        cmd.CommandText = g_Comando
        cmd.Connection = ConnessioneDB
        rs = cmd.ExecuteReader()
        If rs.HasRows Then
            While rs.Read()
                ' Rows with an empty description are skipped, so the blank entry added above is
                ' the only empty item.
                If rs("Descrizione") <> "" Then ComboRiferimentoDocumento.Items.Add(rs("Descrizione"))
            End While
        End If
        ' The reader is closed before returning, because a MySQL connection allows only one open
        ' reader and other commands on ConnessioneDB would fail while it stayed open.
        rs.Close()
        ComboRiferimentoDocumento.Text = Testo

        If BloccaSubito = True Then Modificato = False
    End Sub
    ''' <summary>
    ''' Reads the default customer type for the current document code from the ini file in the
    ''' user's roaming ApplicationData BelneNix folder. The key is suffixed with CodiceDocumento, so
    ''' each document type has its own default.
    ''' </summary>
    Public Sub CaricaTipoAnagraficaPredefinita()

        Dim LetturaIni As String = LeggiSuIni(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\" & g_FileConfigurazioni, "Configurazioni", "PredefinitoTipoUtente_" & CodiceDocumento.Text, "", False)

        ' Only the three known values tick a radio button. An empty or unknown value leaves the
        ' current choice untouched.
        Select Case LetturaIni
            Case "AziendaPrivata" : AziendaPrivata.Checked = True
            Case "UtentePrivato" : UtentePrivato.Checked = True
            Case "PubblicaAmministrazione" : PubblicaAmministrazione.Checked = True
            Case Else

        End Select

    End Sub
    ''' <summary>
    ''' Indice holds the record id. Val turns empty or non-numeric text into 0, and 0 is treated as
    ''' a new, unsaved document.
    ''' </summary>
    Private Sub Indice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Indice.TextChanged
        ' With Resume Next, an error on any assignment is skipped and the following lines still
        ' run, so the remaining controls are still updated. Normal error handling is restored at
        ' the end.
        On Error Resume Next
        If Val(Indice.Text) = 0 Then
            ' A new document shows "Crea" on the save button and disables every action that needs
            ' a stored record.
            SalvaDocumento.Text = "Crea"
            CancellaDocumento.Enabled = False
            Me.StampaDocumento.Enabled = False
            StampaDirettaDocumento.Enabled = False
            ' The preview box is unchecked as well as disabled, so a tick left from the previous
            ' record does not carry over.
            VisualizzaAnteprima.Checked = False
            VisualizzaAnteprima.Enabled = False
            StampaFoglioAdesivoPerPaccoToolStripMenuItem.Enabled = False
            GroupBoxBloccaDocumento.Enabled = False
            Esporta.Enabled = False
            LabelStatoPagamento.Visible = False
            TrasformaDocumento.Enabled = False
            InviaFatturaElettronica.Enabled = False
            Allegati.Enabled = False
            Etichette.Enabled = False
            Me.Text = TitoloFormDefault
        Else
            SalvaDocumento.Text = "Salva"
            CancellaDocumento.Enabled = True
            Me.StampaDocumento.Enabled = True
            StampaDirettaDocumento.Enabled = True
            VisualizzaAnteprima.Enabled = True
            StampaFoglioAdesivoPerPaccoToolStripMenuItem.Enabled = True
            GroupBoxBloccaDocumento.Enabled = True
            Esporta.Enabled = True
            ' The payment status label appears only when CreaCreditoDebito has text and the total
            ' is not zero. For example, a total of "0,00" converts to 0 and the label stays
            ' hidden.
            If CreaCreditoDebito.Text <> "" Then
                If ConvertiInNumero(TotaleDocumento.Text) <> 0 Then
                    LabelStatoPagamento.Visible = True
                Else
                    LabelStatoPagamento.Visible = False
                End If
            Else
                LabelStatoPagamento.Visible = False
            End If
            TrasformaDocumento.Enabled = True
            InviaFatturaElettronica.Enabled = True
            Allegati.Enabled = True
            Etichette.Enabled = True
            ' For record 42 the caption becomes the default title followed by "    (ID: 42)".
            Me.Text = TitoloFormDefault & "    (ID: " & Indice.Text & ")"
        End If
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Rebuilds the document-type combos for both the current document and the transformation
    ''' target. Active in-house types come first, in Ordinamento order, then active third-party
    ''' types in OrdinamentoIngresso order. The row flagged Predefinito sets the default selection
    ''' and its dependent fields; if no row is flagged, the table's first row is used.
    ''' </summary>
    Public Sub CaricaDocumenti()

        Dim RigheTabella() As DataRow
        Dim RigheTabella1() As DataRow

        Dim r1 As DataRow
        Dim Predefinito As Boolean
        Dim r2 As DataRow

        Dim AppoggioCombo As String

        Predefinito = False
        ' Each combo's text is saved and restored around Items.Clear. Restoring
        ' CodiceDocumento.Text raises its TextChanged event, which runs CaricaTipoDocumento before
        ' the dependent fields below are blanked.
        AppoggioCombo = CodiceDocumento.Text
        CodiceDocumento.Text = ""
        CodiceDocumento.Items.Clear()
        CodiceDocumento.Text = AppoggioCombo
        GruppoNumerazione.Text = ""
        ReportDocumento.Text = ""
        ModelloDocumento.Text = ""
        FormatoStampa.Text = ""
        RegistroIva.Text = ""
        TipoDocumentoFatturaElettronica.Text = ""


        AppoggioCombo = CodiceDocumentoTrasforma.Text
        CodiceDocumentoTrasforma.Text = ""
        CodiceDocumentoTrasforma.Items.Clear()
        CodiceDocumentoTrasforma.Text = AppoggioCombo
        GruppoNumerazioneTrasforma.Text = ""

        AppoggioCombo = DocTrasforma.Text
        DocTrasforma.Text = ""
        DocTrasforma.Items.Clear()
        DocTrasforma.Text = AppoggioCombo
        TipoDocumentoTrasforma.Text = ""
        GruppoNumerazioneTrasforma.Text = ""
        TipoDocumentoFatturaElettronicaTrasforma.Text = ""

        TipoFatturaElettronicaSemplificata.Checked = False
        TipoFatturaElettronicaSemplificataTrasforma.Checked = False

        ' DocumentoDaTerzi = 0 selects the types issued by the user.
        RigheTabella = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Attivo = 1 and DocumentoDaTerzi = 0", "Ordinamento")
        If RigheTabella.Count > 0 Then
            For Each r1 In RigheTabella
                CodiceDocumento.Items.Add(r1("Codice").ToString)
                ' Doc entries read "Documento  (Codice)" and are added in step with
                ' CodiceDocumento, so equal indexes refer to the same row.
                Doc.Items.Add(r1("Documento").ToString & "  (" & r1("Codice").ToString & ")")
                ' Fattura Conto Terzi, Integrazione and Autofattura types can be chosen as the
                ' document's own type but are left out of the transformation target lists. Because
                ' of this, indexes in the target pair can differ from those in the main pair.
                If r1("Tipologia").ToString <> "Fattura Conto Terzi" And r1("Tipologia").ToString <> "Integrazione" And r1("Tipologia") <> "Autofattura" Then
                    CodiceDocumentoTrasforma.Items.Add(r1("Codice").ToString)
                    DocTrasforma.Items.Add(r1("Documento").ToString & "  (" & r1("Codice").ToString & ")")
                End If
                ' If several rows are flagged as default, the last one processed wins, because
                ' each match overwrites the fields.
                If r1("Predefinito").ToString = "1" Then
                    ' Setting the text to an item that was just added selects it, so
                    ' CodiceDocumento.SelectedIndex is valid when it is copied to Doc. That
                    ' selection change raises SelectedIndexChanged, which rebuilds the form unless
                    ' NonFareSelectChangeTipoDocumento is set.
                    CodiceDocumento.Text = r1("Codice").ToString
                    Doc.SelectedIndex = CodiceDocumento.SelectedIndex
                    GruppoNumerazione.Text = r1("Gruppo").ToString
                    ModelloDocumento.Text = r1("ModelloDocumento").ToString
                    FormatoStampa.Text = r1("FormatoStampa").ToString
                    If IsDBNull(r1("RegistroIva").ToString) = False Then RegistroIva.Text = r1("RegistroIva").ToString Else RegistroIva.Text = ""

                    CodiceDocumentoTrasforma.Text = r1("Codice").ToString
                    DocTrasforma.SelectedIndex = CodiceDocumentoTrasforma.SelectedIndex
                    TipoDocumentoTrasforma.Text = r1("Documento").ToString
                    GruppoNumerazioneTrasforma.Text = r1("Gruppo").ToString


                    If r1("TipoDocumentoFatturaElettronica").ToString <> "" Then
                        TipoDocumentoFatturaElettronica.Text = r1("TipoDocumentoFatturaElettronica").ToString
                        ' Mid with length 4 takes the first four characters and returns the whole
                        ' string when it is shorter. A code starting with TD07, TD08 or TD09 ticks
                        ' the simplified e-invoice box. For example, "TD08…" gives checked and
                        ' "TD01…" gives unchecked.
                        If Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD09" Then
                            TipoFatturaElettronicaSemplificata.Checked = True
                        Else
                            TipoFatturaElettronicaSemplificata.Checked = False
                        End If

                        ' The same electronic type and simplified flag are applied to the
                        ' transformation target, so both start from the default type.
                        TipoDocumentoFatturaElettronicaTrasforma.Text = r1("TipoDocumentoFatturaElettronica").ToString
                        If Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD09" Then
                            TipoFatturaElettronicaSemplificataTrasforma.Checked = True
                        Else
                            TipoFatturaElettronicaSemplificataTrasforma.Checked = False
                        End If
                    Else
                        TipoDocumentoFatturaElettronica.Text = ""
                        TipoDocumentoFatturaElettronicaTrasforma.Text = ""
                        TipoFatturaElettronicaSemplificata.Checked = False
                        TipoFatturaElettronicaSemplificataTrasforma.Checked = False
                    End If

                    Predefinito = True
                End If
            Next
        End If

        ' Third-party types (DocumentoDaTerzi = 1) are appended after the in-house ones and follow
        ' the same rules.
        RigheTabella1 = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Attivo = 1 and DocumentoDaTerzi = 1", "OrdinamentoIngresso")
        If RigheTabella1.Count > 0 Then
            For Each r2 In RigheTabella1
                CodiceDocumento.Items.Add(r2("Codice").ToString)
                Doc.Items.Add(r2("Documento").ToString & "  (" & r2("Codice").ToString & ")")
                If r2("Tipologia").ToString <> "Fattura Conto Terzi" And r2("Tipologia").ToString <> "Integrazione" And r2("Tipologia") <> "Autofattura" Then
                    CodiceDocumentoTrasforma.Items.Add(r2("Codice").ToString)
                    DocTrasforma.Items.Add(r2("Documento").ToString & "  (" & r2("Codice").ToString & ")")
                End If
                If r2("Predefinito").ToString = "1" Then
                    CodiceDocumento.Text = r2("Codice").ToString
                    Doc.SelectedIndex = CodiceDocumento.SelectedIndex
                    GruppoNumerazione.Text = r2("Gruppo").ToString
                    ModelloDocumento.Text = r2("ModelloDocumento").ToString
                    FormatoStampa.Text = r2("FormatoStampa").ToString
                    If IsDBNull(r2("RegistroIva").ToString) = False Then RegistroIva.Text = r2("RegistroIva").ToString Else RegistroIva.Text = ""

                    CodiceDocumentoTrasforma.Text = r2("Codice").ToString
                    DocTrasforma.SelectedIndex = CodiceDocumentoTrasforma.SelectedIndex
                    TipoDocumentoTrasforma.Text = r2("Documento").ToString
                    GruppoNumerazioneTrasforma.Text = r2("Gruppo").ToString

                    If r2("TipoDocumentoFatturaElettronica").ToString <> "" Then
                        TipoDocumentoFatturaElettronica.Text = r2("TipoDocumentoFatturaElettronica").ToString
                        If Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD09" Then
                            TipoFatturaElettronicaSemplificata.Checked = True
                        Else
                            TipoFatturaElettronicaSemplificata.Checked = False
                        End If

                        TipoDocumentoFatturaElettronicaTrasforma.Text = r2("TipoDocumentoFatturaElettronica").ToString
                        If Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD09" Then
                            TipoFatturaElettronicaSemplificataTrasforma.Checked = True
                        Else
                            TipoFatturaElettronicaSemplificataTrasforma.Checked = False
                        End If
                    Else
                        TipoDocumentoFatturaElettronica.Text = ""
                        TipoDocumentoFatturaElettronicaTrasforma.Text = ""
                        TipoFatturaElettronicaSemplificata.Checked = False
                        TipoFatturaElettronicaSemplificataTrasforma.Checked = False
                    End If

                    Predefinito = True
                End If
            Next
        End If

        ' Fallback when no active row is flagged as default. Rows(0) is the first stored row,
        ' which is not filtered by Attivo and not sorted, so it may differ from the first combo
        ' entry. An empty table makes Rows(0) raise an exception.
        If Predefinito = False Then
            CodiceDocumento.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("Codice").ToString
            Doc.SelectedIndex = CodiceDocumento.SelectedIndex
            GruppoNumerazione.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("Gruppo").ToString
            ModelloDocumento.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("ModelloDocumento").ToString
            FormatoStampa.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("FormatoStampa").ToString
            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("RegistroIva").ToString <> "" Then RegistroIva.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("RegistroIva").ToString Else RegistroIva.Text = ""
            CodiceDocumentoTrasforma.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("Codice").ToString
            DocTrasforma.SelectedIndex = CodiceDocumentoTrasforma.SelectedIndex
            TipoDocumentoTrasforma.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("Documento").ToString
            GruppoNumerazioneTrasforma.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("Gruppo").ToString

            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("TipoDocumentoFatturaElettronica").ToString <> "" Then
                TipoDocumentoFatturaElettronica.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("TipoDocumentoFatturaElettronica").ToString
                If Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD09" Then
                    TipoFatturaElettronicaSemplificata.Checked = True
                Else
                    TipoFatturaElettronicaSemplificata.Checked = False
                End If

                TipoDocumentoFatturaElettronicaTrasforma.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(0)("TipoDocumentoFatturaElettronica").ToString
                If Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronicaTrasforma.Text, 1, 4) = "TD09" Then
                    TipoFatturaElettronicaSemplificataTrasforma.Checked = True
                Else
                    TipoFatturaElettronicaSemplificataTrasforma.Checked = False
                End If
            Else
                TipoDocumentoFatturaElettronica.Text = ""
                TipoDocumentoFatturaElettronicaTrasforma.Text = ""
                TipoFatturaElettronicaSemplificata.Checked = False
                TipoFatturaElettronicaSemplificataTrasforma.Checked = False
            End If

        End If

    End Sub
    ''' <summary>
    ''' Scans the table for the first row whose Codice equals the current code text and copies its
    ''' fields into the form. An empty model becomes "Standard" and an empty print format becomes
    ''' "A4 - Completo". The scan stops at the first match. With no match, every field keeps its
    ''' value. Only the main fields are set here, not the transformation fields.
    ''' </summary>
    Public Sub CaricaTipoDocumento()

        Dim i As Integer

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows.Count - 1
            If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("Codice").ToString = CodiceDocumento.Text Then
                TipoDocumento.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("Documento").ToString
                GruppoNumerazione.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("Gruppo").ToString
                If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("ModelloDocumento").ToString = "" Then ModelloDocumento.Text = "Standard" Else ModelloDocumento.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("ModelloDocumento").ToString
                If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("FormatoStampa").ToString = "" Then FormatoStampa.Text = "A4 - Completo" Else FormatoStampa.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("FormatoStampa").ToString
                If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("RegistroIva").ToString = "" Then RegistroIva.Text = "" Else RegistroIva.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("RegistroIva").ToString

                If DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("TipoDocumentoFatturaElettronica").ToString <> "" Then
                    TipoDocumentoFatturaElettronica.Text = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Rows(i)("TipoDocumentoFatturaElettronica").ToString
                    If Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD07" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD08" Or Mid(TipoDocumentoFatturaElettronica.Text, 1, 4) = "TD09" Then
                        TipoFatturaElettronicaSemplificata.Checked = True
                    Else
                        TipoFatturaElettronicaSemplificata.Checked = False
                    End If
                Else
                    TipoDocumentoFatturaElettronica.Text = ""
                    TipoFatturaElettronicaSemplificata.Checked = False
                End If
                Exit Sub
            End If
        Next

    End Sub
    ''' <summary>
    ''' This runs on every text change, including typing, so the fields follow the code as soon as
    ''' an exact code is entered.
    ''' </summary>
    Private Sub CodiceDocumento_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceDocumento.TextChanged
        CaricaTipoDocumento()
    End Sub
    ''' <summary>
    ''' When there are unsaved edits and the user has not yet confirmed, asks before switching type.
    ''' Yes sets FareSelectionChangeTipoDocumento, so further clicks do not ask again until the
    ''' selection handler resets it. No leaves it False, so the next click asks again.
    ''' </summary>
    Private Sub CodiceDocumento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDocumento.Click
        If Modificato = True And FareSelectionChangeTipoDocumento = False Then
            If MsgBox("Attenzione, il documento è stato modificato, continuando le modifiche apportate andranno perse, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                FareSelectionChangeTipoDocumento = False
            Else
                FareSelectionChangeTipoDocumento = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the form for the newly selected type. It syncs the description combo, clears the
    ''' fields, resizes the row grid, applies the type parameters, loads the type fields and series,
    ''' and proposes a number. Callers that set NonFareSelectChangeTipoDocumento skip all of this.
    ''' </summary>
    Private Sub CodiceDocumento_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceDocumento.SelectedIndexChanged
        If NonFareSelectChangeTipoDocumento = True Then Exit Sub
        ' A ComboBox raises SelectedIndexChanged only when the index actually changes. Doc's
        ' handler therefore sets the same index back without starting an endless back-and-forth.
        Doc.SelectedIndex = CodiceDocumento.SelectedIndex
        PulisciCampi()
        DimensionaGrigliaRighe()
        SettaParametriDocumento()
        CaricaTipoDocumento()
        CaricaSerie()
        ProponiNumeroDocumento()
        ' Self-invoices propose their own customer data. The customer card and reset buttons are
        ' disabled, so that data is not replaced by hand.
        If TipologiaParametriDocumento.Text = "Autofattura" Then
            ProponiAnagraficaPerAutoFattura()
            ApriSchedaAnagrafica.Enabled = False
            ResetCampiAnagrafica.Enabled = False
        Else
            ApriSchedaAnagrafica.Enabled = True
            ResetCampiAnagrafica.Enabled = True
        End If

        ' When NumeroDocumenti("Tutti", 0) returns 0 and the number label is not "Prot.", the
        ' timer that drives the numbering tooltip is started.
        If NumeroDocumenti("Tutti", 0) = 0 And LabelNumeroDocumento.Text <> "Prot." Then
            TimerTooltipNumerazione.Enabled = True
            TimerTooltipNumerazione.Start()
        End If

        ' The confirmation flag is cleared, so the next type change with unsaved edits asks again.
        FareSelectionChangeTipoDocumento = False
        ' An automatic customer code is proposed only for types other than self-invoice, whose
        ' customer was already proposed above.
        If g_ProponiCodiceAnagraficaAutomaticamente = True Then
            If TipologiaParametriDocumento.Text <> "Autofattura" Then CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()

        End If
        ' Loading a type's defaults is not a user edit, so the document is marked unmodified after
        ' every step that may have set the flag.
        Modificato = False

    End Sub
    ''' <summary>
    ''' The parameters header follows the visible description text, for example "Parametri
    ''' Documento: " followed by the combo's "Documento  (Codice)" entry.
    ''' </summary>
    Private Sub Doc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Doc.TextChanged
        LabelParametriDocumento.Text = "Parametri Documento: " & Doc.Text
    End Sub
    ''' <summary>
    ''' Same confirmation as the code combo's Click, sharing the same flag.
    ''' </summary>
    Private Sub Doc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Doc.Click
        If Modificato = True And FareSelectionChangeTipoDocumento = False Then
            If MsgBox("Attenzione, il documento è stato modificato, continuando le modifiche apportate andranno perse, continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbNo Then
                FareSelectionChangeTipoDocumento = False
            Else
                FareSelectionChangeTipoDocumento = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Picking a description selects the code at the same index. When that index changes, the code
    ''' combo's handler performs the full rebuild, and the grid is sized once more here.
    ''' </summary>
    Private Sub Doc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Doc.SelectedIndexChanged
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
        DimensionaGrigliaRighe()
    End Sub
    ''' <summary>
    ''' Only keys that IsNumeric accepts, such as digits, and Backspace (character code 8) reach the
    ''' box. Other keystrokes are marked handled and discarded. Text pasted in does not pass through
    ''' KeyPress.
    ''' </summary>
    Private Sub NumeroDocumento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumeroDocumento.KeyPress
        If IsNumeric(e.KeyChar) = False And Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

End Class
