' Imports an Italian electronic invoice, already loaded into TreeView1 as nodes keyed by XML tag
' name whose first child holds the text value, into a freshly opened F_Documenti form.
' ImportaDocumenti fills the supplier header from CedentePrestatore. It then handles only the
' FatturaElettronicaBody whose type, number and date label equals the FattureInXml selection. That
' body's detail lines become Righe rows, followed by pension-fund rows, split-payment and
' withholding settings, payment schedules copied from this form's Griglia, and rounding rows.
' F_Documenti.CalcolaTotali must run after rows are added, because later steps read the totals it
' fills, and any runtime error, including a missing required tag, ends at errore, which closes
' F_Documenti.
Imports System.Xml
Imports System.IO
Imports MySql.Data.MySqlClient
Partial Public Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form

    Sub ImportaDocumenti()
        ' Any failure below, such as reading .Nodes of a tag that Nodes(key) returned as Nothing,
        ' jumps to errore; optional tags are therefore tested first with
        ' Nodes.Contains(Nodes(key)), which is False when the key lookup gives Nothing.
        On Error GoTo errore

        Dim CreaCodiceArticoloSeMancante As Boolean = False

        Cursor = Cursors.WaitCursor

        ' A document parameter equal to 1 lets an unknown supplier article code be written into
        ' the row's code cell instead of leaving that cell blank.
        If TrovaParametriDocumento(CodiceDocumento.Text, "CreaAutomaticamenteAnagraficaArticolo") = 1 Then CreaCodiceArticoloSeMancante = True

        'Apro il form documenti
        If VerificaFormAperto("F_Documenti") Then ChiudiForm(F_Documenti)
        ' Any open F_Documenti was closed just above, so Show starts an empty document and every
        ' value below lands on a fresh form.
        F_Documenti.Show()

        F_Documenti.Doc.Text = Doc.Text
        ' The VAT number is set first so CaricaDatiAnagrafica can look the party up by it; an
        ' empty RagioneSociale afterwards is taken as no match, and only then are name and address
        ' copied from the XML.
        F_Documenti.PartitaIva.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text
        F_Documenti.CaricaDatiAnagrafica("PartitaIva")
        If F_Documenti.RagioneSociale.Text = "" Then
            ' A Denominazione tag marks a company; otherwise the name is Cognome, a space and
            ' Nome, and the party is flagged as a private person.
            If TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes.Contains(TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Denominazione")) = True Then
                F_Documenti.RagioneSociale.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Denominazione").Nodes(0).Text
                F_Documenti.AziendaPrivata.Checked = True
            Else
                F_Documenti.RagioneSociale.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Cognome").Nodes(0).Text & " " & TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("Anagrafica").Nodes("Nome").Nodes(0).Text
                F_Documenti.UtentePrivato.Checked = True
            End If

            F_Documenti.Indirizzo.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Indirizzo").Nodes(0).Text
            F_Documenti.Cap.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("CAP").Nodes(0).Text
            F_Documenti.Comune.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Comune").Nodes(0).Text
            ' Provincia is optional in Sede and is copied only when present, while Indirizzo, CAP,
            ' Comune and Nazione are read unconditionally.
            If TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes.Contains(TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Provincia")) = True Then
                F_Documenti.Provincia.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Provincia").Nodes(0).Text
            End If
            F_Documenti.Stato.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Nazione").Nodes(0).Text
            F_Documenti.PartitaIva.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text
            ' CodiceFiscale is optional, so the field keeps its previous content when the tag is
            ' absent.
            If TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes.Contains(TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("CodiceFiscale")) = True Then F_Documenti.CodiceFiscale.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("DatiAnagrafici").Nodes("CodiceFiscale").Nodes(0).Text
        End If

        ' Declared outside the body loop, so after the loop Integrazione still holds the value of
        ' the last matched body.
        Dim Integrazione As Boolean
        Dim DifferenzaTotali As Boolean

        ' Cleared before any row is added, so every TotaleRiga call below runs with IvaInclusa
        ' off.
        F_Documenti.IvaInclusa.Checked = False

        ' Find with True searches the whole tree, giving one entry per body when the XML holds
        ' several.
        dim nodoprinc() As TreeNode = TreeView1.Nodes.Find("FatturaElettronicaBody",True)

        dim ctrind as integer

        For ctrind = 0 to nodoprinc.Length - 1

            ' Reset for each body; a value of 0 means the optional tag was absent, which later
            ' skips the total check and the Arrotondamento row.
            Dim Arrotondamento As Double = 0
            Dim TotaleDocumento As Double = 0

            Dim DatiPagamento As Boolean = False
            ' DatiPagamento is optional; its presence later switches the document to manual
            ' schedules.
            If nodoprinc(ctrind).Nodes.Contains(nodoprinc(ctrind).Nodes("DatiPagamento")) = True Then DatiPagamento = True
            ' The label is rebuilt as TrovaTipoDocumentoXML(TipoDocumento) & " n° " & Numero & "
            ' del " & Data, e.g. "<type description> n° 15 del <Data text>", and only a body whose
            ' label equals the FattureInXml selection is imported.
            If FattureInXml.Text = FunzioniGenerali.TrovaTipoDocumentoXML(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes(0).Text) & " n° " & nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Numero").Nodes(0).Text & " del " & nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes(0).Text Then
                ' For a document that DocumentoIntegrazione flags from its TipoDocumento, no
                ' reference is added, rows get VAT code "0" and the total and rounding checks are
                ' skipped.
                Integrazione = FunzioniGenerali.DocumentoIntegrazione(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes.Item(0).Text)

                If nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes.Contains(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("ImportoTotaleDocumento")) = True Then
                    ' XML amounts go through ConvertiImportoXMLInNormale before ConvertiInNumero,
                    ' the same pair used for the amounts and quantities below.
                    TotaleDocumento = FunzioniGenerali.ConvertiInNumero(ConvertiImportoXMLInNormale(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("ImportoTotaleDocumento").Nodes.Item(0).Text))
                End If

                If nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes.Contains(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Arrotondamento")) = True Then
                    Arrotondamento = FunzioniGenerali.ConvertiInNumero(ConvertiImportoXMLInNormale(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Arrotondamento").Nodes.Item(0).Text))
                End If

                If Integrazione = False Then
                    F_Documenti.RiferimentoDocumento.Text = FunzioniGenerali.TrovaTipoDocumentoXML(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes.Item(0).Text)
                    F_Documenti.NumeroDocumentoRiferimento.Text = nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Numero").Nodes.Item(0).Text
                    ' The reference date is either this form's reception date or the invoice Data
                    ' tag converted by ConvertiDataXMLInNormale.
                    If UtilizzaLaDataDiRicezione.Checked = True Then
                        F_Documenti.DataDocumentoRiferimento.Text = DateValue(DataRicezione.Text)
                    Else
                        F_Documenti.DataDocumentoRiferimento.Text = ConvertiDataXMLInNormale(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes.Item(0).Text)
                    End If
                    ' Calls the reference-insertion handler directly, as a click would, once the
                    ' three reference fields are filled.
                    F_Documenti.InserisciRiferimento_Click("", AcceptButton)
                End If

                F_Documenti.Righe.Focus()

                ' Detail lines are searched recursively under DatiBeniServizi, so each
                ' DettaglioLinee node of this body is found.
                Dim NodoRighe() As TreeNode = nodoprinc(ctrind).Nodes("DatiBeniServizi").Nodes.Find("DettaglioLinee", True)

                Dim Codartfor As String = ""
                Dim MotiviCodice As String

                ' MotiviCodice is the CodiceTipo whose CodiceValore serves as the article code; an
                ' empty selection falls back to "CodArt".
                If Trim(SelezioneCodiceArticoloDocumentoDaImportare.Text) <> "" Then
                    MotiviCodice = Trim(SelezioneCodiceArticoloDocumentoDaImportare.Text)
                Else
                    MotiviCodice = "CodArt"
                End If

                Dim inserita As Boolean = False

                Dim ctr As Integer
                Dim ctr1 as integer 

                For ctr = 0 To NodoRighe.Length - 1



                    ' With this option on, a line whose PrezzoUnitario converts to 0 is skipped;
                    ' here the price is converted without ConvertiImportoXMLInNormale.
                    If ImportaSoloRigheConPrezzoValorizzato.Checked = True Then
                        If FunzioniGenerali.ConvertiInNumero(NodoRighe(ctr).Nodes("PrezzoUnitario").Nodes.Item(0).Text) <> 0 Then inserita = True Else inserita = False
                    Else
                        inserita = True
                    End If
                    If inserita = True Then
                        ' RowCount - 2 addresses the row just added, which sits before the grid's
                        ' trailing new-entry row; GrigliaScadenze further down uses RowCount - 1
                        ' instead.
                        F_Documenti.Righe.Rows.Add()

                        If NodoRighe(ctr).Nodes.Contains(NodoRighe(ctr).Nodes("CodiceArticolo")) = True Then

                            ' Several CodiceArticolo blocks may exist; the first whose CodiceTipo
                            ' equals MotiviCodice is used and the loop exits, and if none matches
                            ' the code cell is left untouched.
                            Dim NodoFiglioCodici() As TreeNode = NodoRighe(ctr).Nodes.Find("CodiceArticolo", true)

                            'cerco il codice articolo e la descrizione
                            For ctr1 = 0 to NodoFiglioCodici.Length - 1

                                    If NodoFiglioCodici(ctr1).Nodes.Item("CodiceTipo").Nodes.Item(0).Text = MotiviCodice Then

                                        'verifica che il codice articolo del fornitore, se "#CC" o "#RI" non riporti il codice
                                        If NodoFiglioCodici(ctr1).Nodes("CodiceValore").Nodes.Item(0).Text <> "#CC" And NodoFiglioCodici(ctr1).Nodes("CodiceValore").Nodes.Item(0).Text <> "#RI" Then
                                            ' Lookup order is a supplier-code mapping first, then
                                            ' the same value as an internal article code, and only
                                            ' then the raw value or a blank cell depending on
                                            ' CreaCodiceArticoloSeMancante.
                                            Codartfor = EsistenzaCodiceArticoloFornitore(NodoFiglioCodici(ctr1).Nodes("CodiceValore").Nodes.Item(0).Text)
                                            If Codartfor <> "" Then
                                                ' Inserts the resolved article into the new row; the
                                                ' non-empty Codartfor then keeps the XML description
                                                ' below from being written.
                                                F_Documenti.InserisciArticoloInRiga(Codartfor, F_Documenti.Righe.RowCount - 2, "")
                                            Else

                                                If EsistenzaCodice(NodoFiglioCodici(ctr1).Nodes("CodiceValore").Nodes.Item(0).Text, "Articolo") = True Then
                                                    Codartfor = NodoFiglioCodici(ctr1).Nodes("CodiceValore").Nodes.Item(0).Text
                                                    F_Documenti.InserisciArticoloInRiga(Codartfor, F_Documenti.Righe.RowCount - 2, "")
                                                Else
                                                    If CreaCodiceArticoloSeMancante = True Then
                                                        ' Codartfor stays empty in this branch, so the XML
                                                        ' description is still written below.
                                                        F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(0).Value = NodoFiglioCodici(ctr1).Nodes("CodiceValore").Nodes.Item(0).Text
                                                    Else
                                                        F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(0).Value = ""
                                                    End If
                                                End If
                                            End If
                                        End If
                                        Exit For
                                    End if
                            Next

                        Else
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(0).Value = ""
                        End If

                        ' The cleaned XML description is written only when no existing article was
                        ' resolved for the row.
                        If Codartfor = "" Then F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(1).Value = PulisciStringaDaCaratteriSpeciali(NodoRighe(ctr).Nodes("Descrizione").Nodes.Item(0).Text)

                        'tag 2202

                        If NodoRighe(ctr).Nodes.Contains(NodoRighe(ctr).Nodes("UnitaMisura")) = True Then
                            ' The unit is lowercased and written only if EsistenzaUM finds it, so
                            ' an unknown unit leaves the cell empty.
                            If FunzioniGenerali.EsistenzaUM(LCase(NodoRighe(ctr).Nodes("UnitaMisura").Nodes.Item(0).Text)) = True Then
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(2).Value = LCase(NodoRighe(ctr).Nodes("UnitaMisura").Nodes.Item(0).Text)
                            End If
                        End If

                        If NodoRighe(ctr).Nodes.Contains(NodoRighe(ctr).Nodes("Quantita")) = True Then
                            ' Quantity is formatted with g_DecimaliQtaIngresso; a missing tag, or
                            ' a value that reads back as 0, becomes 1.
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(3).Value = FormatNumber(ConvertiInNumero(ConvertiImportoXMLInNormale(NodoRighe(ctr).Nodes("Quantita").Nodes.Item(0).Text)), g_DecimaliQtaIngresso)
                            If ConvertiInNumero(F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(3).FormattedValue) = 0 Then
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(3).Value = FormatNumber(1, g_DecimaliQtaIngresso)
                            End If
                        Else
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(3).Value = FormatNumber(1, g_DecimaliQtaIngresso)
                        End If

                        ' Only the presence of a ScontoMaggiorazione block is tested; the
                        ' percentage is derived from the prices rather than read from the block.
                        If NodoRighe(ctr).Nodes.Contains(NodoRighe(ctr).Nodes("ScontoMaggiorazione")) = True Then

                            'recupera lo sconto percentuale. non è inserito lo sconto nominale perchè solitamente il campo "PrezzoTotale" è gia scontato.
                            Dim QuantitaXml As Double = 1
                            Dim TotRiga As Double = 0
                            Dim PrezzoUnitario As Double = 0
                            Dim ScontoPercentuale As Double = 0

                            If NodoRighe(ctr).Nodes.Contains(NodoRighe(ctr).Nodes("Quantita")) = True Then
                                QuantitaXml = FunzioniGenerali.ConvertiInNumero(ConvertiImportoXMLInNormale(NodoRighe(ctr).Nodes("Quantita").Nodes.Item(0).Text))
                            End If

                            PrezzoUnitario = FunzioniGenerali.ConvertiInNumero(ConvertiImportoXMLInNormale(NodoRighe(ctr).Nodes("PrezzoUnitario").Nodes.Item(0).Text))
                            TotRiga = FunzioniGenerali.ConvertiInNumero(ConvertiImportoXMLInNormale(NodoRighe(ctr).Nodes("PrezzoTotale").Nodes.Item(0).Text))

                            ' The effective unit price is PrezzoTotale divided by the quantity (1
                            ' when the tag is absent): for PrezzoUnitario 10, PrezzoTotale 16 and
                            ' Quantita 2, CalcolaPercentualeSconto receives 10 and 8.
                            ScontoPercentuale = FunzioniGenerali.CalcolaPercentualeSconto(PrezzoUnitario, (TotRiga / QuantitaXml))
                            ' Only a positive result is written, into both cells 6 and 7,
                            ' formatted "#0.##" so 12.5 shows as 12.5 and 20 as 20.
                            If ScontoPercentuale > 0 Then
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(6).Value = Format(ScontoPercentuale, "#0.##")
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(7).Value = Format(ScontoPercentuale, "#0.##")
                            End If
                        End If

                        ' The undiscounted XML unit price goes in cell 4; the discount cells set
                        ' above are what reduce the row total.
                        F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(4).Value = FormatNumber(ConvertiInNumero(ConvertiImportoXMLInNormale(NodoRighe(ctr).Nodes("PrezzoUnitario").Nodes.Item(0).Text)), g_DecimaliPrezzoIngresso)

                        If Integrazione = True Then
                            ' Integration documents get VAT code "0" when that code exists,
                            ' otherwise a blank code; other documents map the line's AliquotaIva
                            ' through TrovaCodiceIvaDaInserire.
                            If EsistenzaCodiceIva("0") = True Then
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(9).Value = "0"
                            Else
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(9).Value = ""
                            End If
                        Else
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(9).Value = TrovaCodiceIvaDaInserire(NodoRighe(ctr).Nodes("AliquotaIva").Nodes.Item(0).Text)
                        End If
                        ' TotaleRiga reads the cells filled above, so the row total has to be
                        ' computed after them.
                        F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(10).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)

                        If NodoRighe(ctr).Nodes.Contains(NodoRighe(ctr).Nodes("Ritenuta")) = True Then
                            ' A Ritenuta value of "SI" flags the row in cell 11 and switches
                            ' withholding on for the whole document.
                            If NodoRighe(ctr).Nodes("Ritenuta").Nodes.Item(0).Text = "SI" Then
                                If F_Documenti.AbilitaRitenuta.Checked = False Then F_Documenti.AbilitaRitenuta.Checked = True
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(11).Value = True
                            End If
                        End If

                        ' Reset so the next line's description check does not see the previous
                        ' line's article.
                        Codartfor = ""
                    End If
                Next

                ' Runs after all detail lines of the body; with withholding on,
                ' DatiRitenuta/AliquotaRitenuta must be present, otherwise reading it raises an
                ' error handled at errore.
                If F_Documenti.AbilitaRitenuta.Checked = True Then

                    F_Documenti.PercentualeRitenuta.Text = ConvertiInNumero(ConvertiImportoXMLInNormale(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("DatiRitenuta").Nodes.Item("AliquotaRitenuta").Nodes.Item(0).Text))
                    ' A zero rate falls back to g_RitenutaAccontoProposta; when that is also 0 the
                    ' field is cleared and coloured red so the user fills it.
                    If ConvertiInNumero(F_Documenti.PercentualeRitenuta.Text) = 0 Then
                        If g_RitenutaAccontoProposta <> 0 Then
                            F_Documenti.PercentualeRitenuta.Text = g_RitenutaAccontoProposta
                        Else
                            F_Documenti.PercentualeRitenuta.Text = ""
                            F_Documenti.PercentualeRitenuta.BackColor = Color.Red
                        End If
                    Else
                        F_Documenti.PercentualeRitenuta.BackColor = Color.White
                    End If
                    ' A zero calculation base becomes g_PercentualeCalcoloRitenutaProposta or,
                    ' when that is 0, 100.
                    If ConvertiInNumero(F_Documenti.PercentualeCalcoloRitenuta.Text) = 0 Then
                        If g_PercentualeCalcoloRitenutaProposta <> 0 Then
                            F_Documenti.PercentualeCalcoloRitenuta.Text = g_PercentualeCalcoloRitenutaProposta
                        Else
                            F_Documenti.PercentualeCalcoloRitenuta.Text = "100"
                        End If
                    Else
                        F_Documenti.PercentualeCalcoloRitenuta.BackColor = Color.White
                    End If
                    F_Documenti.RitenutaSuSpese.Checked = True
                End If

                ' One extra row per DatiCassaPrevidenziale block, with no article code, quantity 1
                ' and the contribution amount as price.
                Dim NodoCassa() As TreeNode = nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes.Find("DatiCassaPrevidenziale", True)

                For ctr = 0 To NodoCassa.Length - 1
                    F_Documenti.Righe.Rows.Add()
                    F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(0).Value = ""
                    ' TC22 funds are labelled as INPS rivalsa and every other TipoCassa gets a
                    ' generic label, both followed by the converted AlCassa rate and a percent
                    ' sign.
                    If NodoCassa(ctr).Nodes.Item("TipoCassa").Nodes.Item(0).Text = "TC22" Then
                        F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "Rivalsa INPS " & ConvertiImportoXMLInNormale(NodoCassa(ctr).Nodes("AlCassa").Nodes.Item(0).Text) & "%"
                    Else
                        F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "Contributo cassa previdenziale " & ConvertiImportoXMLInNormale(NodoCassa(ctr).Nodes("AlCassa").Nodes.Item(0).Text) & "%"
                    End If

                    F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(3).Value = FormatNumber(1, g_DecimaliQtaIngresso)
                    F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(4).Value = FormatNumber(ConvertiInNumero(ConvertiImportoXMLInNormale(NodoCassa(ctr).Nodes("ImportoContributoCassa").Nodes.Item(0).Text)), g_DecimaliPrezzoIngresso)
                    F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(9).Value = TrovaCodiceIvaDaInserire(NodoCassa(ctr).Nodes("AliquotaIva").Nodes.Item(0).Text)
                    F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(10).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)

                    If NodoCassa(ctr).Nodes.Contains(NodoCassa(ctr).Nodes("Ritenuta")) = True Then
                        ' Flags the row for withholding but, unlike detail lines, does not tick
                        ' AbilitaRitenuta, and the rate setup above has already run.
                        If NodoCassa(ctr).Nodes("Ritenuta").Nodes.Item(0).Text = "SI" Then
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(11).Value = True
                        End If
                    End If
                Next

                'controllo che ci sia la selezione della Split payment nel caso di Emissione art. 17-ter dpr 633/72 
                'laddove presente il campo EsigibilitaIva

                Dim NodoRiepAliquoteSplit() As TreeNode = nodoprinc(ctrind).Nodes("DatiBeniServizi").Nodes.Find("DatiRiepilogo", True)


                ' A single DatiRiepilogo with EsigibilitaIVA "S" is enough to tick SplitPayment.
                For ctr = 0 To NodoRiepAliquoteSplit.Length - 1
                    If NodoRiepAliquoteSplit(ctr).Nodes.Contains(NodoRiepAliquoteSplit(ctr).Nodes("EsigibilitaIVA")) = True Then
                        If NodoRiepAliquoteSplit(ctr).Nodes.Item("EsigibilitaIVA").Nodes.Item(0).Text = "S" Then
                            F_Documenti.SplitPayment.Checked = True
                            Exit For
                        End If
                    End If
                Next

                ' Payment data switches the document to manual schedules: the manual-entry
                ' controls are shown, the automatic group is hidden, and the schedule grid and
                ' payment code are cleared before new rows go in.
                If DatiPagamento = True Then
                    'eventuali scadenze personalizzabili tramite ciclo per il popolamento della griglia
                    F_Documenti.ScadenzeAutomatiche.Checked = False
                    F_Documenti.ScadenzeManuali.Checked = True

                    F_Documenti.PanelInserimentoManualeScadenze.Visible = True
                    F_Documenti.DataScadenza.Visible = True
                    F_Documenti.ImportoScadenza.Visible = True
                    F_Documenti.InserisciScadenza.Visible = True
                    F_Documenti.CancellaScadenzeVisualizzate.Visible = True
                    F_Documenti.DescrizionePagamentoScadenza.Visible = True

                    F_Documenti.GroupBoxTipoPagamentoScadenzeAutomatiche.Visible = False

                    F_Documenti.GrigliaScadenze.RowCount = 0

                    F_Documenti.CodicePagamento.Text = ""
                    F_Documenti.Pagamento.Text = ""

                    F_Documenti.DimensionaGrigliaScadenze()
                End If


                ' Totals are computed here because NettoDaPagare and TotaleDocumento are read by
                ' the schedule and rounding steps below.
                F_Documenti.CalcolaTotali()

                Dim EsisteScadenza As Boolean = False

                If DatiPagamento = True Then
                    ' Griglia on this form holds the payment rows; each row whose cell 5 is True
                    ' becomes one schedule.
                    If Griglia.RowCount > 0 Then

                        For ctr = 0 To Griglia.RowCount - 1
                            ' The first four characters of cell 0 are passed to
                            ' TrovaDescrizionePagamentoInXML to get the payment description stored
                            ' in schedule cell 3.
                            If Griglia.Rows.Item(ctr).Cells(5).Value = True Then

                                'recupera il tipo pagamento dal file xml
                                Dim DescrPagamentoXml As String = TrovaDescrizionePagamentoInXML(Mid(Griglia.Rows.Item(ctr).Cells(0).FormattedValue, 1, 4))

                                ' Non-empty IBAN and bank name overwrite the customer bank fields,
                                ' so with several selected rows the last non-empty values remain.
                                If Griglia.Rows.Item(ctr).Cells(1).FormattedValue <> "" Then F_Documenti.IbanBancaCliente.Text = Griglia.Rows.Item(ctr).Cells(1).FormattedValue
                                If Griglia.Rows.Item(ctr).Cells(2).FormattedValue <> "" Then F_Documenti.DescrizioneBancaCliente.Text = Griglia.Rows.Item(ctr).Cells(2).FormattedValue
                                F_Documenti.GrigliaScadenze.Rows.Add()
                                ' A due date that IsDateCris rejects is replaced by the invoice
                                ' Data.
                                If IsDateCris(Griglia.Rows.Item(ctr).Cells(3).FormattedValue) = False Then
                                    F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(0).Value = ConvertiDataXMLInNormale(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes.Item(0).Text)
                                Else
                                    F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(0).Value = Griglia.Rows.Item(ctr).Cells(3).FormattedValue
                                End If
                                F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(Griglia.Rows.Item(ctr).Cells(4).FormattedValue), g_DecimaliValuta)

                                F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(3).Value = DescrPagamentoXml

                                EsisteScadenza = True
                            End If
                        Next
                        ' When no row was selected, one schedule on the invoice date is added, the
                        ' same as when Griglia is empty.
                        If EsisteScadenza = False Then
                            'inserisce quella originale contenuta nella fattura elettronica
                            F_Documenti.GrigliaScadenze.Rows.Add()
                            F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(0).Value = ConvertiDataXMLInNormale(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes.Item(0).Text)
                            ' With withholding or split payment the amount is NettoDaPagare from
                            ' the computed totals; otherwise it is the XML ImportoTotaleDocumento,
                            ' which is 0 when that tag was absent.
                            If F_Documenti.AbilitaRitenuta.Checked = True Or F_Documenti.SplitPayment.Checked = True Then
                                F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(F_Documenti.NettoDaPagare.Text), g_DecimaliValuta)
                            Else
                                F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(1).Value = FormatNumber(TotaleDocumento, g_DecimaliValuta)
                            End If
                        End If
                    Else
                        'inserisce quella originale contenuta nella fattura elettronica
                        F_Documenti.GrigliaScadenze.Rows.Add()
                        F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(0).Value = ConvertiDataXMLInNormale(nodoprinc(ctrind).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes.Item(0).Text)
                        If F_Documenti.AbilitaRitenuta.Checked = True Or F_Documenti.SplitPayment.Checked = True Then
                            F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(1).Value = FormatNumber(ConvertiInNumero(F_Documenti.NettoDaPagare.Text), g_DecimaliValuta)
                        Else
                            F_Documenti.GrigliaScadenze.Rows.Item(F_Documenti.GrigliaScadenze.RowCount - 1).Cells(1).Value = FormatNumber(TotaleDocumento, g_DecimaliValuta)
                        End If
                    End If
                End If

                ' Bank tabs are restored if missing; TabPageBanca is inserted first so
                ' TabPageBancaCliente can take index 2.
                If F_Documenti.TabControlVarie.TabPages.Contains(F_Documenti.TabPageBanca) = False Then F_Documenti.TabControlVarie.TabPages.Insert(1, F_Documenti.TabPageBanca)
                If F_Documenti.TabControlVarie.TabPages.Contains(F_Documenti.TabPageBancaCliente) = False Then F_Documenti.TabControlVarie.TabPages.Insert(2, F_Documenti.TabPageBancaCliente)

                'controllo arrotondamento sul totale documento

                If Integrazione = False Then
                    ' The XML total is compared with NettoDaPagare when that is non-zero and
                    ' differs from the computed total, otherwise with the computed total.
                    If TotaleDocumento <> 0 Then
                        If ConvertiInNumero(F_Documenti.NettoDaPagare.Text) <> 0 And ConvertiInNumero(F_Documenti.NettoDaPagare.Text) <> ConvertiInNumero(F_Documenti.TotaleDocumento.Text) Then
                            If TotaleDocumento <> ConvertiInNumero(F_Documenti.NettoDaPagare.Text) Then
                                DifferenzaTotali = True
                            End If
                        Else
                            If TotaleDocumento <> ConvertiInNumero(F_Documenti.TotaleDocumento.Text) Then
                                DifferenzaTotali = True
                            End If
                        End If

                        ' A row is added only if the XML total also differs from the computed
                        ' TotaleDocumento, priced at that difference: XML 100.00 against 99.98
                        ' gives 0.02. With computed 122, NettoDaPagare 102 and XML 122,
                        ' DifferenzaTotali is set but the difference is 0, so no row.
                        If DifferenzaTotali And (TotaleDocumento - ConvertiInNumero(F_Documenti.TotaleDocumento.Text) <> 0) Then
                            ' Rounding rows require VAT code "AR" to exist; without it nothing is
                            ' added.
                            If EsistenzaCodiceIva("AR") = True Then
                                F_Documenti.Righe.Rows.Add()
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "» Arrotondamento"
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(3).Value = FormatNumber(1, g_DecimaliQtaIngresso)
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(4).Value = FormatNumber(TotaleDocumento - ConvertiInNumero(F_Documenti.TotaleDocumento.Text), g_DecimaliPrezzoIngresso)
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(9).Value = "AR"
                                F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(10).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)
                                ' Recalculated so the added rounding row is counted in the totals.
                                F_Documenti.CalcolaTotali()
                            End If
                        End If
                    End If


                    'arrotondamento da contenuto tag FatturaElettronicaBody.DatiGenerali.DatiGeneraliDocumento.Arrotondamento

                    If Arrotondamento <> 0 Then
                        If EsistenzaCodiceIva("AR") = True Then
                            F_Documenti.Righe.Rows.Add()
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "» Arrotondamento sul totale documento"
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(3).Value = FormatNumber(1, g_DecimaliQtaIngresso)
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(4).Value = FormatNumber(Arrotondamento, g_DecimaliPrezzoIngresso)
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(9).Value = "AR"
                            F_Documenti.Righe.Rows.Item(F_Documenti.Righe.RowCount - 2).Cells(10).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)
                            F_Documenti.CalcolaTotali()
                        End If
                    End If
                Else
                    ' Integration documents only get their totals recalculated, with no rounding
                    ' row.
                    F_Documenti.CalcolaTotali()
                End If
            End If
        Next

        Cursor = Cursors.Default

        MsgBox("Attenzione, il documento potrebbe riportare delle incongruenze e/o inesattezze, pertanto è consigliato di controllare la correttezza dello stesso prima di procedere con la registrazione!", MsgBoxStyle.Exclamation)
        ' Integrazione is the value from the last matched body, or False when no body matched;
        ' otherwise the current cell moves to column 0 of the grid's last row.
        If Integrazione = True Then
            F_Documenti.RiferimentoDocumento.Focus()
        Else
            F_Documenti.Righe.ClearSelection()
            F_Documenti.Righe.CurrentCell = F_Documenti.Righe(0, F_Documenti.Righe.RowCount - 1)
        End If

        ' Disables the handler and leaves before errore, which must run only after an error.
        On Error GoTo 0
        Exit Sub

errore:
        Cursor = Cursors.Default
        MsgBox("Attenzione, si è verificato un errore durante la procedura di importazione, impossibile continuare!" & Chr(13) & vbLf & "Errore: " & Err.Description, MsgBoxStyle.Critical)
        ' The partly filled document is closed, so nothing half-imported stays on screen.
        ChiudiForm(F_Documenti)

    End Sub


End Class
