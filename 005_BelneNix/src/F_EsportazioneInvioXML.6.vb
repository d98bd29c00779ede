' Fills the electronic-invoice export form for an integration document and rebuilds its grids of
' document data. CaricaDatiFatturaContoTerzi_Integrazione sets fixed transmission header values
' and the configured fiscal code. It then moves the customer fields already on the form into the
' cedente fields and refills the customer fields from the configuration globals, so the two
' parties swap roles. The other five methods share one pattern: each takes a document index,
' empties its grid, reads the matching rows from MySQL through ConnessioneDB into a DataSet, adds
' hand-built bound columns and binds the table's DefaultView. Every method reads globals and
' controls of this partial form, so those must be filled before any call.
Imports MySql.Data.MySqlClient
Imports Ionic.Zip
Imports ZXing


Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Swaps the parties on the form: whatever is in the customer fields when this runs becomes the
    ''' cedente, and the configured company becomes the customer. Call it only after the customer
    ''' fields hold the data to move, because the method reads them first and overwrites them later.
    ''' </summary>
    Public Sub CaricaDatiFatturaContoTerzi_Integrazione()

        ' The cedente name and surname are saved before they are overwritten, so they can be moved
        ' into the customer Nome and Cognome fields at the end. Without these copies both pairs of
        ' fields would end up holding the same values.
        Dim NomeCedenteTMP As String = Me.NomeCedente.Text
        Dim CognomeCedenteTMP As String = Me.CognomeCedente.Text
        ' The file name blocks and the transmitter ID both use the country IT and the configured
        ' fiscal code in upper case, so a lower-case entry in the configuration still gives
        ' upper-case identifiers.
        NomeFileBlocco01.Text = "IT"
        NomeFileBlocco02.Text = UCase(g_CodiceFiscaleInseritoInConfigurazioni)
        IDPaeseTrasmittente.Text = "IT"
        IDCodiceTrasmittente.Text = UCase(g_CodiceFiscaleInseritoInConfigurazioni)
        FormatoTrasmissione.Text = "FPR12"
        CodiceDestinatarioTrasmissione.Enabled = True
        ' The recipient code box is re-enabled and limited to 7 characters before the configured
        ' identifier is assigned. MaxLength limits only what the user types, so a longer
        ' configured value is still set as it is.
        CodiceDestinatarioTrasmissione.MaxLength = 7
        CodiceDestinatarioTrasmissione.Text = g_IdentificativoAziendaleFatturaElettronica
        PECDestinatario.Enabled = True
        PECDestinatario.Text = g_PECInseritaInConfigurazioni
        ' The cedente country and VAT code come from the customer Stato and PartitaIva boxes. They
        ' must be read here, before Stato and PartitaIva are overwritten with the configured
        ' company's values further down.
        IDPaeseCedente.Text = Stato.Text
        IDCodiceCedente.Text = PartitaIva.Text
        ' The cedente person type follows the customer type selected at this moment. Private
        ' company or public administration gives a legal person; anything else, such as
        ' UtentePrivato, gives a natural person. This check must run before the customer type
        ' buttons are reset below.
        If (AziendaPrivata.Checked = True Or PubblicaAmministrazione.Checked = True) Then
            PersonaGiuridica.Checked = True
            PersonaFisica.Checked = False
        Else
            PersonaGiuridica.Checked = False
            PersonaFisica.Checked = True
        End If
        DenominazioneCedente.Text = RagioneSociale.Text
        CognomeCedente.Text = Cognome.Text
        NomeCedente.Text = Nome.Text
        ' The tax regime is looked up as a saved setting keyed by the cedente VAT code, which is
        ' why IDCodiceCedente is filled first. For example, VAT code 12345678901 gives the key
        ' F_EsportazioneXML_RegimeFiscaleCedente_12345678901. If that setting reads as empty, the
        ' combo falls back to RF18 - Altro; otherwise the stored text is mapped to a combo
        ' position.
        If (FunzioniGenerali.LeggiVarString("F_EsportazioneXML_RegimeFiscaleCedente_" & IDCodiceCedente.Text) <> "") Then
            RegimeFiscale.SelectedIndex = TrovaPosizioneRegimeFiscaleInCombo(FunzioniGenerali.LeggiVarString("F_EsportazioneXML_RegimeFiscaleCedente_" & IDCodiceCedente.Text))
        Else
            RegimeFiscale.Text = "RF18 - Altro"
        End If
        ' Reference, phone and email are blanked rather than carried over from the customer,
        ' unlike the name and address fields that follow.
        RiferimentoAmministrazione.Text = ""
        Telefono.Text = ""
        Email.Text = ""
        ' The cedente address comes from the customer address boxes, which are read before they
        ' are replaced below. NazioneCedente takes Stato, just as IDPaeseCedente does.
        IndirizzoCedente.Text = Indirizzo.Text
        CapCedente.Text = Cap.Text
        ComuneCedente.Text = Comune.Text
        NazioneCedente.Text = Stato.Text

        'ANAGRAFICA CESSIONARIO
        AziendaPrivata.Checked = True
        ' The customer type is forced to private company only now, after the cedente person type
        ' was derived from the old choice. Moving this reset above that check would always mark
        ' the cedente as a legal person.
        PubblicaAmministrazione.Checked = False
        UtentePrivato.Checked = False

        'PIVA
        Stato.Text = "IT"
        ' The customer Stato is set to IT, and the VAT number, fiscal code, company name and
        ' address come from the configuration globals. Fiscal code and province are upper-cased,
        ' like the transmitter fields.
        PartitaIva.Text = g_PartitaIvaInseritaInConfigurazioni
        'CODICE FISCALE
        Me.CodiceFiscale.Text = UCase(g_CodiceFiscaleInseritoInConfigurazioni)

        RagioneSociale.Text = g_RagioneSocialeInseritaInConfigurazioni
        ' Cognome and Nome receive the cedente values saved at the start, which completes the swap
        ' of the two name pairs.
        Cognome.Text = CognomeCedenteTMP
        Nome.Text = NomeCedenteTMP
        Indirizzo.Text = g_IndirizzoInseritoInConfigurazioni
        Cap.Text = g_CapInseritoInConfigurazioni
        Comune.Text = g_ComuneInseritoInConfigurazioni
        Provincia.Text = UCase(g_ProvinciaInseritaInConfigurazioni)
        ' The customer StabileOrganizzazione fields are copied from the matching boxes without the
        ' Cessionario prefix, with the nation upper-cased. Like Cognome and Nome, they are not
        ' taken from the configuration globals.
        IndirizzoCessionarioStabileOrganizzazione.Text = IndirizzoStabileOrganizzazione.Text
        CapCessionarioStabileOrganizzazione.Text = CapStabileOrganizzazione.Text
        ComuneCessionarioStabileOrganizzazione.Text = ComuneStabileOrganizzazione.Text
        NazioneCessionarioStabileOrganizzazione.Text = UCase(NazioneStabileOrganizzazione.Text)

    End Sub

    ''' <summary>
    ''' Reloads the Righe grid with the lines whose IndiceDocumento equals IndiceTMP, ordered by
    ''' Indice. The grid is hidden during the rebuild and shown again even if the query fails; in
    ''' that case the error text is shown in a message box and the grid is left without columns or
    ''' data.
    ''' </summary>
    Public Sub AggiornaGrigliaRighe(ByVal IndiceTMP As Long)

        Righe.Visible = False

        ' Unbinding the data first and then setting ColumnCount to 0 removes every column left by
        ' an earlier call. Without this step, the Insert calls below would add another full set of
        ' columns each time the grid is reloaded.
        Righe.DataSource = Nothing
        Righe.RowCount = 1
        Righe.CurrentCell = Nothing
        Righe.ColumnCount = 0
        Righe.Refresh()

        ' With automatic generation off, only the columns built below appear. Each column is tied
        ' to a result field through DataPropertyName, so any other field returned by Select *
        ' stays in the data but is not displayed.
        Righe.AutoGenerateColumns = False

        ' IndiceTMP is a Long, so concatenating it into the SQL text can only add digits and an
        ' optional minus sign. An index with no lines gives an empty grid, not an error.
        Dim Righe_Comando As String = "Select * From TabellaRighe WHERE IndiceDocumento = " & IndiceTMP & " Order By Indice "

        Try

            Dim dsRighe As New DataSet
            Dim DaRighe As New MySqlDataAdapter(Righe_Comando, ConnessioneDB)
            ' Fill opens ConnessioneDB itself if it is closed and closes it again afterwards; if
            ' the connection is already open, Fill leaves it open.
            DaRighe.Fill(dsRighe, "TabellaRighe")

            Dim ColonnaRigheCodice As New DataGridViewTextBoxColumn
            ColonnaRigheCodice.DataPropertyName = "Codice"
            ColonnaRigheCodice.HeaderText = "Codice"
            ColonnaRigheCodice.Name = "Codice"

            Dim ColonnaRigheDescrizione As New DataGridViewTextBoxColumn
            ColonnaRigheDescrizione.DataPropertyName = "Descrizione"
            ColonnaRigheDescrizione.HeaderText = "Descrizione"
            ColonnaRigheDescrizione.Name = "Descrizione"

            Dim ColonnaRigheUnitaMisura As New DataGridViewTextBoxColumn
            ColonnaRigheUnitaMisura.DataPropertyName = "UM"
            ColonnaRigheUnitaMisura.HeaderText = "UM"
            ColonnaRigheUnitaMisura.Name = "UM"

            Dim ColonnaRigheQuantita As New DataGridViewTextBoxColumn
            ColonnaRigheQuantita.DataPropertyName = "Qta"
            ColonnaRigheQuantita.HeaderText = "Qta"
            ColonnaRigheQuantita.Name = "Qta"

            Dim ColonnaRighePrezzoUnitario As New DataGridViewTextBoxColumn
            ColonnaRighePrezzoUnitario.DataPropertyName = "PrezzoUnitario"
            ColonnaRighePrezzoUnitario.HeaderText = "PrezzoUnitario"
            ColonnaRighePrezzoUnitario.Name = "PrezzoUnitario"

            Dim ColonnaRigheScontoTEXT As New DataGridViewTextBoxColumn
            ColonnaRigheScontoTEXT.DataPropertyName = "ScontoTEXT"
            ColonnaRigheScontoTEXT.HeaderText = "ScontoTEXT"
            ColonnaRigheScontoTEXT.Name = "ScontoTEXT"

            Dim ColonnaRigheSconto1 As New DataGridViewTextBoxColumn
            ColonnaRigheSconto1.DataPropertyName = "Sconto1"
            ColonnaRigheSconto1.HeaderText = "Sconto1"
            ColonnaRigheSconto1.Name = "Sconto1"

            Dim ColonnaRigheSconto2 As New DataGridViewTextBoxColumn
            ColonnaRigheSconto2.DataPropertyName = "Sconto2"
            ColonnaRigheSconto2.HeaderText = "Sconto2"
            ColonnaRigheSconto2.Name = "Sconto2"


            Dim ColonnaRigheCodIva As New DataGridViewTextBoxColumn
            ColonnaRigheCodIva.DataPropertyName = "CodiceIva"
            ColonnaRigheCodIva.HeaderText = "CodiceIva"
            ColonnaRigheCodIva.Name = "CodiceIva"

            Dim ColonnaRigheTotale As New DataGridViewTextBoxColumn
            ColonnaRigheTotale.DataPropertyName = "Totale"
            ColonnaRigheTotale.HeaderText = "Totale"
            ColonnaRigheTotale.Name = "Totale"

            Dim ColonnaRigheRitenuta As New DataGridViewTextBoxColumn
            ColonnaRigheRitenuta.DataPropertyName = "Ritenuta"
            ColonnaRigheRitenuta.HeaderText = "Ritenuta"
            ColonnaRigheRitenuta.Name = "Ritenuta"

            Dim ColonnaRighePCArticolo As New DataGridViewTextBoxColumn
            ColonnaRighePCArticolo.DataPropertyName = "Articolo"
            ColonnaRighePCArticolo.HeaderText = "Articolo"
            ColonnaRighePCArticolo.Name = "Articolo"

            Dim ColonnaRigheScarica As New DataGridViewTextBoxColumn
            ColonnaRigheScarica.DataPropertyName = "Scarica"
            ColonnaRigheScarica.HeaderText = "Scarica"
            ColonnaRigheScarica.Name = "Scarica"

            Dim ColonnaRigheCarica As New DataGridViewTextBoxColumn
            ColonnaRigheCarica.DataPropertyName = "Carica"
            ColonnaRigheCarica.HeaderText = "Carica"
            ColonnaRigheCarica.Name = "Carica"

            Dim ColonnaRigheSeriale As New DataGridViewTextBoxColumn
            ColonnaRigheSeriale.DataPropertyName = "Seriale"
            ColonnaRigheSeriale.HeaderText = "Seriale"
            ColonnaRigheSeriale.Name = "Seriale"

            Dim ColonnaRigheImponibile As New DataGridViewTextBoxColumn
            ColonnaRigheImponibile.DataPropertyName = "Imponibile"
            ColonnaRigheImponibile.HeaderText = "Imponibile"
            ColonnaRigheImponibile.Name = "Imponibile"

            Dim ColonnaRigheIva As New DataGridViewTextBoxColumn
            ColonnaRigheIva.DataPropertyName = "Iva"
            ColonnaRigheIva.HeaderText = "Iva"
            ColonnaRigheIva.Name = "Iva"

            Dim ColonnaRigheIvato As New DataGridViewTextBoxColumn
            ColonnaRigheIvato.DataPropertyName = "Ivato"
            ColonnaRigheIvato.HeaderText = "Ivato"
            ColonnaRigheIvato.Name = "Ivato"

            Dim ColonnaRigheNumeroLotto As New DataGridViewTextBoxColumn
            ColonnaRigheNumeroLotto.DataPropertyName = "NumeroLotto"
            ColonnaRigheNumeroLotto.HeaderText = "NumeroLotto"
            ColonnaRigheNumeroLotto.Name = "NumeroLotto"

            Dim ColonnaRigheScadenzaLotto As New DataGridViewTextBoxColumn
            ColonnaRigheScadenzaLotto.DataPropertyName = "ScadenzaLotto"
            ColonnaRigheScadenzaLotto.HeaderText = "ScadenzaLotto"
            ColonnaRigheScadenzaLotto.Name = "ScadenzaLotto"

            Dim ColonnaRigheEnasarco As New DataGridViewTextBoxColumn
            ColonnaRigheEnasarco.DataPropertyName = "Enasarco"
            ColonnaRigheEnasarco.HeaderText = "Enasarco"
            ColonnaRigheEnasarco.Name = "Enasarco"

            ' Columns are inserted at explicit positions 0 to 20, which fixes their display order.
            ' These positions rely on the grid having no columns at this point.
            Righe.Columns.Insert(0, ColonnaRigheCodice)
            Righe.Columns.Insert(1, ColonnaRigheDescrizione)
            Righe.Columns.Insert(2, ColonnaRigheUnitaMisura)
            Righe.Columns.Insert(3, ColonnaRigheQuantita)
            Righe.Columns.Insert(4, ColonnaRighePrezzoUnitario)
            Righe.Columns.Insert(5, ColonnaRigheScontoTEXT)
            Righe.Columns.Insert(6, ColonnaRigheSconto1)
            Righe.Columns.Insert(7, ColonnaRigheSconto2)
            Righe.Columns.Insert(8, ColonnaRigheCodIva)
            Righe.Columns.Insert(9, ColonnaRigheTotale)
            Righe.Columns.Insert(10, ColonnaRigheRitenuta)
            Righe.Columns.Insert(11, ColonnaRighePCArticolo)
            Righe.Columns.Insert(12, ColonnaRigheScarica)
            Righe.Columns.Insert(13, ColonnaRigheCarica)
            Righe.Columns.Insert(14, ColonnaRigheSeriale)
            Righe.Columns.Insert(15, ColonnaRigheImponibile)
            Righe.Columns.Insert(16, ColonnaRigheIva)
            Righe.Columns.Insert(17, ColonnaRigheIvato)
            Righe.Columns.Insert(18, ColonnaRigheNumeroLotto)
            Righe.Columns.Insert(19, ColonnaRigheScadenzaLotto)
            Righe.Columns.Insert(20, ColonnaRigheEnasarco)

            ' The DefaultView is bound after the columns exist, so each column finds its field by
            ' DataPropertyName when the data arrives.
            Righe.DataSource = dsRighe.Tables("TabellaRighe").DefaultView

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        Finally


        End Try

        Dim I As Integer

        ' Sorting is turned off on every column present, or on none after a failure, so the order
        ' set by the query's ORDER BY is the order the user sees.
        For I = 0 To Righe.ColumnCount - 1 Step 1
            Righe.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Righe.Visible = True
        ' ClearSelection leaves no row highlighted after the reload.
        Righe.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reloads GrigliaAltriDati with the rows linked to the document through
    ''' IndiceAssociatoDocumento. It uses the same clear, query, build and bind steps as
    ''' AggiornaGrigliaRighe, with the same error handling.
    ''' </summary>
    Public Sub AggiornaGrigliaAltriDati(ByVal IndiceTMP As Long)

        GrigliaAltriDati.Visible = False

        GrigliaAltriDati.DataSource = Nothing
        GrigliaAltriDati.RowCount = 1
        GrigliaAltriDati.CurrentCell = Nothing
        GrigliaAltriDati.ColumnCount = 0
        GrigliaAltriDati.Refresh()

        GrigliaAltriDati.AutoGenerateColumns = False

        ' Rows are ordered by NumeroRiga and then by Ordinamento, so entries for the same line
        ' number stay together. For example, rows with (NumeroRiga, Ordinamento) of (2,1), (1,2)
        ' and (1,1) display as (1,1), (1,2), (2,1).
        Dim AltriDati_Comando As String = "Select * " & _
                                             "FROM  TabellaAltriDatiRigheDocumento " & _
                                                           "where IndiceAssociatoDocumento = " & IndiceTMP & " ORDER BY NumeroRiga, Ordinamento "

        Try

            Dim dsAltriDati As New DataSet
            Dim DaAltriDati As New MySqlDataAdapter(AltriDati_Comando, ConnessioneDB)
            DaAltriDati.Fill(dsAltriDati, "TabellaAltriDatiRigheDocumento")

            Dim ColonnaAltriDatiIndice As New DataGridViewTextBoxColumn
            ColonnaAltriDatiIndice.DataPropertyName = "Indice"
            ColonnaAltriDatiIndice.HeaderText = "Indice"
            ColonnaAltriDatiIndice.Name = "Indice"

            Dim ColonnaAltriDatiIndiceAssociatoDocumento As New DataGridViewTextBoxColumn
            ColonnaAltriDatiIndiceAssociatoDocumento.DataPropertyName = "IndiceAssociatoDocumento"
            ColonnaAltriDatiIndiceAssociatoDocumento.HeaderText = "IndiceAssociatoDocumento"
            ColonnaAltriDatiIndiceAssociatoDocumento.Name = "IndiceAssociatoDocumento"

            Dim ColonnaCodice As New DataGridViewTextBoxColumn
            ColonnaCodice.DataPropertyName = "CodiceDocumento"
            ColonnaCodice.HeaderText = "CodiceDocumento"
            ColonnaCodice.Name = "CodiceDocumento"

            Dim ColonnaAltriDatiNumero As New DataGridViewTextBoxColumn
            ColonnaAltriDatiNumero.DataPropertyName = "NumeroDocumento"
            ColonnaAltriDatiNumero.HeaderText = "NumeroDocumento"
            ColonnaAltriDatiNumero.Name = "NumeroDocumento"

            Dim ColonnaAltriDatiSerie As New DataGridViewTextBoxColumn
            ColonnaAltriDatiSerie.DataPropertyName = "SerieDocumento"
            ColonnaAltriDatiSerie.HeaderText = "SerieDocumento"
            ColonnaAltriDatiSerie.Name = "SerieDocumento"

            Dim ColonnaAltriDatiData As New DataGridViewTextBoxColumn
            ColonnaAltriDatiData.DataPropertyName = "DataDocumento"
            ColonnaAltriDatiData.HeaderText = "DataDocumento"
            ColonnaAltriDatiData.Name = "DataDocumento"

            Dim ColonnaAltriDatiNumeroRiga As New DataGridViewTextBoxColumn
            ColonnaAltriDatiNumeroRiga.DataPropertyName = "NumeroRiga"
            ColonnaAltriDatiNumeroRiga.HeaderText = "NumeroRiga"
            ColonnaAltriDatiNumeroRiga.Name = "NumeroRiga"

            Dim ColonnaAltriDatiOrdinamento As New DataGridViewTextBoxColumn
            ColonnaAltriDatiOrdinamento.DataPropertyName = "Ordinamento"
            ColonnaAltriDatiOrdinamento.HeaderText = "Ordinamento"
            ColonnaAltriDatiOrdinamento.Name = "Ordinamento"

            Dim ColonnaAltriDatiTipoDato As New DataGridViewTextBoxColumn
            ColonnaAltriDatiTipoDato.DataPropertyName = "TipoDato"
            ColonnaAltriDatiTipoDato.HeaderText = "TipoDato"
            ColonnaAltriDatiTipoDato.Name = "TipoDato"

            Dim ColonnaAltriDatiRiferimentoTesto As New DataGridViewTextBoxColumn
            ColonnaAltriDatiRiferimentoTesto.DataPropertyName = "RiferimentoTesto"
            ColonnaAltriDatiRiferimentoTesto.HeaderText = "RiferimentoTesto"
            ColonnaAltriDatiRiferimentoTesto.Name = "RiferimentoTesto"

            Dim ColonnaAltriDatiRiferimentoNumero As New DataGridViewTextBoxColumn
            ColonnaAltriDatiRiferimentoNumero.DataPropertyName = "RiferimentoNumero"
            ColonnaAltriDatiRiferimentoNumero.HeaderText = "RiferimentoNumero"
            ColonnaAltriDatiRiferimentoNumero.Name = "RiferimentoNumero"

            Dim ColonnaAltriDatiRiferimentoData As New DataGridViewTextBoxColumn
            ColonnaAltriDatiRiferimentoData.DataPropertyName = "RiferimentoData"
            ColonnaAltriDatiRiferimentoData.HeaderText = "RiferimentoData"
            ColonnaAltriDatiRiferimentoData.Name = "RiferimentoData"

            ' Twelve columns go in at positions 0 to 11, and they include Indice and
            ' IndiceAssociatoDocumento as visible columns.
            GrigliaAltriDati.Columns.Insert(0, ColonnaAltriDatiIndice)
            GrigliaAltriDati.Columns.Insert(1, ColonnaAltriDatiIndiceAssociatoDocumento)
            GrigliaAltriDati.Columns.Insert(2, ColonnaCodice)
            GrigliaAltriDati.Columns.Insert(3, ColonnaAltriDatiNumero)
            GrigliaAltriDati.Columns.Insert(4, ColonnaAltriDatiSerie)
            GrigliaAltriDati.Columns.Insert(5, ColonnaAltriDatiData)
            GrigliaAltriDati.Columns.Insert(6, ColonnaAltriDatiNumeroRiga)
            GrigliaAltriDati.Columns.Insert(7, ColonnaAltriDatiOrdinamento)
            GrigliaAltriDati.Columns.Insert(8, ColonnaAltriDatiTipoDato)
            GrigliaAltriDati.Columns.Insert(9, ColonnaAltriDatiRiferimentoTesto)
            GrigliaAltriDati.Columns.Insert(10, ColonnaAltriDatiRiferimentoNumero)
            GrigliaAltriDati.Columns.Insert(11, ColonnaAltriDatiRiferimentoData)

            GrigliaAltriDati.DataSource = dsAltriDati.Tables("TabellaAltriDatiRigheDocumento").DefaultView

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        Finally


        End Try

        Dim I As Integer

        For I = 0 To GrigliaAltriDati.ColumnCount - 1 Step 1
            GrigliaAltriDati.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaAltriDati.Visible = True
        GrigliaAltriDati.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reloads GrigliaRiferimenti with the rows of TabellaRiferimentiDocumenti whose
    ''' IndiceDocumentoAssociato equals IndiceTMP. It follows the same pattern as the other grid
    ''' methods.
    ''' </summary>
    Public Sub AggiornaDocumentiDiRiferimento(ByVal IndiceTMP As Long)

        GrigliaRiferimenti.Visible = False

        GrigliaRiferimenti.DataSource = Nothing
        GrigliaRiferimenti.RowCount = 1
        GrigliaRiferimenti.CurrentCell = Nothing
        GrigliaRiferimenti.ColumnCount = 0
        GrigliaRiferimenti.Refresh()

        GrigliaRiferimenti.AutoGenerateColumns = False

        ' References are sorted by DataDocumentoRiferimento in descending order, newest first.
        ' Indice, in ascending order, breaks ties between references with the same date.
        Dim Rif_Comando As String = "Select * " & _
                                             "FROM TabellaRiferimentiDocumenti " & _
                                                           "where IndiceDocumentoAssociato = " & IndiceTMP & " order by DataDocumentoRiferimento DESC, Indice "

        Try
            Dim dsDoc As New DataSet
            Dim DaDoc As New MySqlDataAdapter(Rif_Comando, ConnessioneDB)
            DaDoc.Fill(dsDoc, "TabellaRiferimentiDocumenti")


            Dim ColonnaRifIndice As New DataGridViewTextBoxColumn
            ColonnaRifIndice.DataPropertyName = "Indice"
            ColonnaRifIndice.HeaderText = "Indice"
            ColonnaRifIndice.Name = "Indice"

            Dim ColonnaRifIndiceDocumentoAssociato As New DataGridViewTextBoxColumn
            ColonnaRifIndiceDocumentoAssociato.DataPropertyName = "IndiceDocumentoAssociato"
            ColonnaRifIndiceDocumentoAssociato.HeaderText = "IndiceDocumentoAssociato"
            ColonnaRifIndiceDocumentoAssociato.Name = "IndiceDocumentoAssociato"

            Dim ColonnaRifIndiceDocumentoRiferimento As New DataGridViewTextBoxColumn
            ColonnaRifIndiceDocumentoRiferimento.DataPropertyName = "IndiceDocumentoRiferimento"
            ColonnaRifIndiceDocumentoRiferimento.HeaderText = "IndiceDocumentoRiferimento"
            ColonnaRifIndiceDocumentoRiferimento.Name = "IndiceDocumentoRiferimento"

            Dim ColonnaRifDocumento As New DataGridViewTextBoxColumn
            ColonnaRifDocumento.DataPropertyName = "DocumentoRiferimento"
            ColonnaRifDocumento.HeaderText = "DocumentoRiferimento"
            ColonnaRifDocumento.Name = "DocumentoRiferimento"

            Dim ColonnaRifNumeroDocumento As New DataGridViewTextBoxColumn
            ColonnaRifNumeroDocumento.DataPropertyName = "NumeroDocumentoRiferimento"
            ColonnaRifNumeroDocumento.HeaderText = "NumeroDocumentoRiferimento"
            ColonnaRifNumeroDocumento.Name = "NumeroDocumentoRiferimento"

            Dim ColonnaRifData As New DataGridViewTextBoxColumn
            ColonnaRifData.DataPropertyName = "DataDocumentoRiferimento"
            ColonnaRifData.HeaderText = "DataDocumentoRiferimento"
            ColonnaRifData.Name = "DataDocumentoRiferimento"


            ' Six columns go in at positions 0 to 5, so both index fields are shown next to the
            ' reference number and date.
            GrigliaRiferimenti.Columns.Insert(0, ColonnaRifIndice)
            GrigliaRiferimenti.Columns.Insert(1, ColonnaRifIndiceDocumentoAssociato)
            GrigliaRiferimenti.Columns.Insert(2, ColonnaRifIndiceDocumentoRiferimento)
            GrigliaRiferimenti.Columns.Insert(3, ColonnaRifDocumento)
            GrigliaRiferimenti.Columns.Insert(4, ColonnaRifNumeroDocumento)
            GrigliaRiferimenti.Columns.Insert(5, ColonnaRifData)

            GrigliaRiferimenti.DataSource = dsDoc.Tables("TabellaRiferimentiDocumenti").DefaultView

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        Finally


        End Try

        Dim I As Integer

        For I = 0 To GrigliaRiferimenti.ColumnCount - 1 Step 1
            GrigliaRiferimenti.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaRiferimenti.Visible = True
        GrigliaRiferimenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reloads GrigliaScadenze with the due dates of the document by joining
    ''' TabellaScadenzeDocumenti to TabellaScadenze, then binds the result like the other grids.
    ''' </summary>
    Public Sub AggiornaScadenze(ByVal IndiceTMP As Long)

        GrigliaScadenze.Visible = False

        GrigliaScadenze.DataSource = Nothing
        GrigliaScadenze.RowCount = 1
        GrigliaScadenze.CurrentCell = Nothing
        GrigliaScadenze.ColumnCount = 0
        GrigliaScadenze.Refresh()

        GrigliaScadenze.AutoGenerateColumns = False


        ' A TabellaScadenze row matches only when it belongs to the same document and its Data
        ' equals DataScadenza. A due date with no matching schedule row is dropped by the inner
        ' join, and a date matched by two schedule rows appears twice. Payment code and
        ' description are aliased from TabellaScadenzeDocumenti, so the names the grid binds to
        ' stay fixed.
        Dim Scadenario_Comando As String = "Select TabellaScadenze.Indice, " & _
                                                  "DataScadenza, " & _
                                                  "ImportoScadenza, " & _
                                                  "TabellaScadenzeDocumenti.CodicePagamento as CodicePagamento, " & _
                                                  "TabellaScadenzeDocumenti.DescrizionePagamento as DescrizionePagamento, " & _
                                                  "TipoPagamento " & _
                                           "FROM TabellaScadenzeDocumenti INNER JOIN TabellaScadenze ON TabellaScadenze.IndiceDocumentoAssociato = TabellaScadenzeDocumenti.IndiceDocumento and TabellaScadenze.Data = TabellaScadenzeDocumenti.DataScadenza " & _
                                                           "where IndiceDocumento = " & IndiceTMP & " order by DataScadenza "

        Try

            Dim dsScadenze As New DataSet
            Dim DaScadenze As New MySqlDataAdapter(Scadenario_Comando, ConnessioneDB)
            DaScadenze.Fill(dsScadenze, "TabellaScadenzeDocumenti")

            ' Only five fields get columns. TabellaScadenze.Indice is selected and stays in the
            ' bound view, but no column shows it.
            Dim ColonnaScadenzeData As New DataGridViewTextBoxColumn
            ColonnaScadenzeData.DataPropertyName = "DataScadenza"
            ColonnaScadenzeData.HeaderText = "DataScadenza"
            ColonnaScadenzeData.Name = "DataScadenza"

            Dim ColonnaScadenzeImporto As New DataGridViewTextBoxColumn
            ColonnaScadenzeImporto.DataPropertyName = "ImportoScadenza"
            ColonnaScadenzeImporto.HeaderText = "ImportoScadenza"
            ColonnaScadenzeImporto.Name = "ImportoScadenza"

            Dim ColonnaScadenzeCodicePagamento As New DataGridViewTextBoxColumn
            ColonnaScadenzeCodicePagamento.DataPropertyName = "CodicePagamento"
            ColonnaScadenzeCodicePagamento.HeaderText = "CodicePagamento"
            ColonnaScadenzeCodicePagamento.Name = "CodicePagamento"

            Dim ColonnaScadenzeDescrizionePagamento As New DataGridViewTextBoxColumn
            ColonnaScadenzeDescrizionePagamento.DataPropertyName = "DescrizionePagamento"
            ColonnaScadenzeDescrizionePagamento.HeaderText = "DescrizionePagamento"
            ColonnaScadenzeDescrizionePagamento.Name = "DescrizionePagamento"

            Dim ColonnaScadenzeTipoPagamento As New DataGridViewTextBoxColumn
            ColonnaScadenzeTipoPagamento.DataPropertyName = "TipoPagamento"
            ColonnaScadenzeTipoPagamento.HeaderText = "TipoPagamento"
            ColonnaScadenzeTipoPagamento.Name = "TipoPagamento"


            GrigliaScadenze.Columns.Insert(0, ColonnaScadenzeData)
            GrigliaScadenze.Columns.Insert(1, ColonnaScadenzeImporto)
            GrigliaScadenze.Columns.Insert(2, ColonnaScadenzeCodicePagamento)
            GrigliaScadenze.Columns.Insert(3, ColonnaScadenzeDescrizionePagamento)
            GrigliaScadenze.Columns.Insert(4, ColonnaScadenzeTipoPagamento)

            GrigliaScadenze.DataSource = dsScadenze.Tables("TabellaScadenzeDocumenti").DefaultView

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        Finally


        End Try

        Dim I As Integer

        For I = 0 To GrigliaScadenze.ColumnCount - 1 Step 1
            GrigliaScadenze.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaScadenze.Visible = True
        GrigliaScadenze.ClearSelection()

    End Sub

    ''' <summary>
    ''' Reloads GrigliaIvaDocumento with the rows of TabellaIvaDelDocumento for the document. Unlike
    ''' the other grid queries, this one has no ORDER BY, so rows appear in whatever order the
    ''' server returns them.
    ''' </summary>
    Public Sub AggiornaGrigliaIva(ByVal IndiceTMP As Long)

        GrigliaIvaDocumento.Visible = False

        GrigliaIvaDocumento.DataSource = Nothing
        GrigliaIvaDocumento.RowCount = 1
        GrigliaIvaDocumento.CurrentCell = Nothing
        GrigliaIvaDocumento.ColumnCount = 0
        GrigliaIvaDocumento.Refresh()

        GrigliaIvaDocumento.AutoGenerateColumns = False

        Dim Iva_Comando As String = "Select * " & _
                                         "FROM TabellaIvaDelDocumento where IndiceDocumento = " & IndiceTMP
        Try

            Dim dsIva As New DataSet
            Dim DaIva As New MySqlDataAdapter(Iva_Comando, ConnessioneDB)
            DaIva.Fill(dsIva, "TabellaIvaDelDocumento")

            Dim ColonnaIvaCodice As New DataGridViewTextBoxColumn
            ColonnaIvaCodice.DataPropertyName = "Codice"
            ColonnaIvaCodice.HeaderText = "Codice"
            ColonnaIvaCodice.Name = "Codice"
            ' Width is an Integer property, so the quotient is converted: 77 / 1.9 is about 40.53,
            ' which becomes 41.
            ColonnaIvaCodice.Width = 77 / 1.9
            ' A new bold Arial 9 font is created on each reload, and only for the code column.
            ColonnaIvaCodice.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)

            Dim ColonnaIvaValore = New DataGridViewTextBoxColumn
            ColonnaIvaValore.DataPropertyName = "Valore"
            ' The rate column is titled % and is right-aligned, like the amount columns.
            ColonnaIvaValore.HeaderText = "%"
            ColonnaIvaValore.Name = "Valore"
            ColonnaIvaValore.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaIvaValore.Width = 30

            Dim ColonnaIvaImponibile As New DataGridViewTextBoxColumn
            ColonnaIvaImponibile.DataPropertyName = "Imponibile"
            ColonnaIvaImponibile.HeaderText = "Imponibile"
            ColonnaIvaImponibile.Name = "Imponibile"
            ColonnaIvaImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Imponibile and Importo use the shared format g_FormatoValuta, so the displayed
            ' amounts follow whatever format that global holds when the grid is rebuilt.
            ColonnaIvaImponibile.DefaultCellStyle.Format = g_FormatoValuta
            ColonnaIvaImponibile.Width = 88

            Dim ColonnaIvaImporto As New DataGridViewTextBoxColumn
            ColonnaIvaImporto.DataPropertyName = "Importo"
            ' The default header alignment is left, so the leading spaces in this header move the
            ' title toward the right edge of the 70-pixel column, over the right-aligned amounts.
            ColonnaIvaImporto.HeaderText = "              Iva"
            ColonnaIvaImporto.Name = "Importo"
            ColonnaIvaImporto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ColonnaIvaImporto.DefaultCellStyle.Format = g_FormatoValuta
            ColonnaIvaImporto.Width = 70

            GrigliaIvaDocumento.Columns.Insert(0, ColonnaIvaCodice)
            GrigliaIvaDocumento.Columns.Insert(1, ColonnaIvaValore)
            GrigliaIvaDocumento.Columns.Insert(2, ColonnaIvaImponibile)
            GrigliaIvaDocumento.Columns.Insert(3, ColonnaIvaImporto)

            GrigliaIvaDocumento.DataSource = dsIva.Tables("TabellaIvaDelDocumento").DefaultView

        Catch ex As Exception

            MessageBox.Show(ex.Message)

        Finally


        End Try

        Dim I As Integer

        ' As in the other grids, sorting is turned off on every column, so clicking a header does
        ' not reorder the rows.
        For I = 0 To GrigliaIvaDocumento.ColumnCount - 1 Step 1
            GrigliaIvaDocumento.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaIvaDocumento.Visible = True
        GrigliaIvaDocumento.ClearSelection()

    End Sub

End Class
