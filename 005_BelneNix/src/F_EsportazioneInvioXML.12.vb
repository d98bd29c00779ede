' Builds an electronic invoice XML file in the FatturaElettronica v1.2 layout from what the export
' form currently shows, writing it in one forward pass with an XmlTextWriter. EsportaXML first
' offers an optional attachment and checks its size. It then picks default decimals and a VAT code
' for descriptive rows. Next it writes the header (transmission, seller, buyer), the body's
' general data, the line details, the VAT summaries, the payments and the attachment, in that
' fixed order. Every value is read at call time from form controls, grid cells and g_ globals, and
' is passed through helper functions for cleaning, conversion and lookup. One counter numbers
' every DettaglioLinee element. Any runtime error jumps to the L0 handler.
Imports System.IO
Imports System.Xml
Imports BelneNix.FunzioniGenerali
Imports BelneNix.CheckIban
Imports BelneNix.DichiarazioniGenerali

Partial Public Class F_EsportazioneInvioXML
    Inherits Form

    ''' <summary>
    ''' Creates the file at PercorsoSalvataggioFileDaEsportare, replacing any existing file.
    ''' Elements are opened and closed strictly in nesting order, and nothing is buffered or
    ''' reordered afterwards. Any new element must therefore go between the WriteStartElement and
    ''' WriteEndElement of its parent, at the point in the sequence where it belongs.
    ''' </summary>
    Public Sub EsportaXML(ByVal PercorsoSalvataggioFileDaEsportare As String)
        Dim xmlwriter As System.Xml.XmlTextWriter
        Dim I As Integer
        Dim A As Integer
        Dim J As Integer
        ' Working decimal counts for quantities and unit prices. They start from g_DecimaliQta and
        ' g_DecimaliPrezzo but are never allowed below 2.
        Dim DecimaliQta As Integer
        Dim DecimaliPrezzo As Integer
        ' Running line number shared by normal, descriptive and expense lines. It is incremented
        ' just before each DettaglioLinee is opened, so lines are numbered 1, 2, 3 … with no gaps,
        ' whatever the grid row indexes are.
        Dim NumRiga As Integer
        Dim B As Integer
        Dim Descrizione As String
        Dim PrezzoUnitario As Double
        Dim IbanFornitore As String
        Dim IbanCliente As String
        Dim ScontoRiga As String
        Dim PrezzoTotale As Double
        Dim Quantita As Double
        Dim SpeseAccessorie As Double
        Dim TotaleRitenutaEnasarco As Double
        Dim ImportoRitenutaAcconto As Double
        ' Set per VAT summary row when a Natura element was written for that row. It decides
        ' whether a RiferimentoNormativo follows.
        Dim ConNatura As Boolean
        Dim NaturaClasseCodiceIva As String
        Dim Indice As Integer
        ' From here on, any runtime error jumps to L0. That includes a bad date in DateValue, a
        ' Substring on a short string and a failing file read. The export then stops part way,
        ' without returning an error value.
        On Error GoTo L0
        Dim PercorsoFileAllegato As String = ""
        Dim NomeFileAllegato As String = ""
        Dim EstensioneFileAllegato As String = ""
        Dim DescrizioneAllegato As String = ""
        ' Reset on every call. It becomes True only when the chosen attachment exceeds the size
        ' limit, so a False value does not by itself mean the file was completed.
        ErroreCreazioneXML = False
        ' Becomes True when a carrier block or a delivery address needs exporting. It decides
        ' whether DatiTrasporto is opened at all.
        Dim EsportaDatiAccompagnatori As Boolean = False

        ' The remembered folder is stored under a key that joins the machine name and g_Utente.
        ' Each user on each computer therefore keeps their own starting folder.
        Dim PercorsoInizialeRicercaAllegato As String = LeggiVarString("F_EsportazioneXML_PercorsoInizialeRicercaAllegato_" & My.Computer.Name & "_" & g_Utente)
        ' The attachment is chosen and size-checked before the XML writer is created. A rejected
        ' file therefore exits before any output file is opened or overwritten.
        If AllegaFile.Checked = True Then
            OpenFileDialog1.Filter = "File |*.pdf;*.doc;*.docx;*.bmp;*.jpg;*.png;*.zip;*.rar|Tutti i file|*.*"""
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Seleziona file da allegare alla fattura ..."
            ' Falls back to the desktop when nothing has been remembered yet, that is, when
            ' LeggiVarString returns an empty string.
            If PercorsoInizialeRicercaAllegato <> "" Then
                OpenFileDialog1.InitialDirectory = PercorsoInizialeRicercaAllegato
            Else
                OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If
            ' If the dialog is cancelled, PercorsoFileAllegato stays empty, and the Allegati block
            ' near the end is skipped.
            If OpenFileDialog1.ShowDialog = DialogResult.OK Then
                PercorsoFileAllegato = OpenFileDialog1.FileName
                NomeFileAllegato = OpenFileDialog1.SafeFileName
                ' GetExtension keeps the leading dot, for example ".pdf". TogliPuntoDaEstensione
                ' strips it before FormatoAttachment is written.
                EstensioneFileAllegato = Path.GetExtension(OpenFileDialog1.SafeFileName)
                ' The description is trimmed and then cut to its first 100 characters. A
                ' 130-character entry keeps only characters 1 to 100.
                DescrizioneAllegato = Trim(InputBox("Inserire la descrizione dell'allegato:", "Descrizione Allegato"))
                If Len(DescrizioneAllegato) > 100 Then
                    DescrizioneAllegato = Mid(DescrizioneAllegato, 1, 100)
                End If
                ' Saves the folder of the chosen file, so the next export opens the dialog there.
                ScriviVarString("F_EsportazioneXML_PercorsoInizialeRicercaAllegato_" & My.Computer.Name & "_" & g_Utente, Path.GetDirectoryName(PercorsoFileAllegato))
                Dim FLInfo As FileInfo = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName)
                ' The limit depends on the first three characters of FormatoTrasmissione. Values
                ' starting with "FPA" are compared against 5000, all others against 500. A
                ' ConvertiByteinKB result of 600 is therefore accepted for "FPA12" but refused for
                ' other formats.
                If Mid(FormatoTrasmissione.Text, 1, 3) = "FPA" Then
                    If ConvertiByteinKB(FLInfo.Length) > 5000 Then
                        MsgBox("File troppo grande!" & vbCrLf & "Le dimensioni dell'allegato non possono superare i 5MB.", 48)
                        ' Flags the refusal and leaves before anything is written.
                        ErroreCreazioneXML = True
                        Exit Sub
                    End If
                Else
                    If ConvertiByteinKB(FLInfo.Length) > 500 Then
                        MsgBox("File troppo grande!" & vbCrLf & "Le dimensioni dell'allegato non possono superare i 500KB.", 48)
                        ErroreCreazioneXML = True
                        Exit Sub
                    End If
                End If
            End If
        End If

        '*** Operazioni preliminari
        If g_DecimaliQta < 2 Then
            ' Example: g_DecimaliQta = 0 gives DecimaliQta = 2, while g_DecimaliQta = 4 keeps 4.
            DecimaliQta = 2
        Else
            DecimaliQta = g_DecimaliQta
        End If

        If g_DecimaliPrezzo < 2 Then
            DecimaliPrezzo = 2
        Else
            DecimaliPrezzo = g_DecimaliPrezzo
        End If

        ' Picks the VAT code used for descriptive zero-price lines. With one summary row it takes
        ' that row's code. With several it takes the first code whose rate from
        ' TrovaValoreCodiceIva is 0. If none is zero-rate, the text ends holding the last row's
        ' code. With no rows the control keeps its previous text.
        If GrigliaIvaDocumento.RowCount = 1 Then
            CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Text = GrigliaIvaDocumento.Rows(0).Cells(0).FormattedValue
        Else
            ' Example: codes with rates 22, 10, 0, 4 stop at the third code. Codes with rates 22
            ' and 10 end on the second, because each pass overwrites the text before the check
            ' moves on.
            For B = 0 To GrigliaIvaDocumento.RowCount - 1
                If TrovaValoreCodiceIva(GrigliaIvaDocumento.Rows(B).Cells(0).FormattedValue) = 0 Then
                    CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Text = GrigliaIvaDocumento.Rows(B).Cells(0).FormattedValue
                    Exit For
                Else
                    CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Text = GrigliaIvaDocumento.Rows(B).Cells(0).FormattedValue
                End If
            Next
        End If

        ' UTF8 here makes the declaration and the byte encoding agree. The file stays locked until
        ' Close at the end, and the normal path is the only path that reaches that Close.
        xmlwriter = New XmlTextWriter(PercorsoSalvataggioFileDaEsportare, System.Text.Encoding.UTF8)
        xmlwriter.Formatting = Formatting.Indented

        ' Writes the XML declaration. It must come before the processing instruction and the root
        ' element.
        xmlwriter.WriteStartDocument()

        ' Only an exact "FPA12" gets the PA stylesheet reference. Any other FormatoTrasmissione
        ' value, including lowercase variants, gets the ordinary-invoice stylesheet.
        If FormatoTrasmissione.Text = "FPA12" Then
            xmlwriter.WriteProcessingInstruction("xml-stylesheet", "type='text/xsl' href='fatturaPA_v1_2_1.xsl'")
        Else
            xmlwriter.WriteProcessingInstruction("xml-stylesheet", "type='text/xsl' href='fatturaordinaria_v1_2_1.xsl'")
        End If

        ' The root name is written with its "p" prefix as literal text. The xmlns:p attribute
        ' below declares that prefix, and all child elements are written without a prefix.
        xmlwriter.WriteStartElement("p:FatturaElettronica")

        ' The versione attribute repeats FormatoTrasmissione unchanged, so the root attribute and
        ' the FormatoTrasmissione element always carry the same value.
        xmlwriter.WriteAttributeString("versione", FormatoTrasmissione.Text)

        ' The namespace declarations are written as plain attributes, so the writer itself tracks
        ' no namespace for them.
        xmlwriter.WriteAttributeString("xmlns:xs", "http://www.w3.org/2001/XMLSchema")
        xmlwriter.WriteAttributeString("xmlns:ds", "http://www.w3.org/2000/09/xmldsig#")
        xmlwriter.WriteAttributeString("xmlns:p", "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2")
        xmlwriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

        xmlwriter.WriteStartElement("FatturaElettronicaHeader")

        xmlwriter.WriteStartElement("DatiTrasmissione")
        xmlwriter.WriteStartElement("IdTrasmittente")

        ' Country codes are uppercased on output, while the transmitter code is written as typed.
        xmlwriter.WriteElementString("IdPaese", UCase(IDPaeseTrasmittente.Text))
        xmlwriter.WriteElementString("IdCodice", IDCodiceTrasmittente.Text)
        xmlwriter.WriteEndElement() 'End IdTrasmittente

        ' ProgressivoInvio comes straight from the text box, with no check or increment here.
        xmlwriter.WriteElementString("ProgressivoInvio", ProgressivoInvioTrasmissione.Text)
        xmlwriter.WriteElementString("FormatoTrasmissione", FormatoTrasmissione.Text)
        ' CodiceDestinatario is always written, even when empty, and is uppercased.
        xmlwriter.WriteElementString("CodiceDestinatario", UCase(CodiceDestinatarioTrasmissione.Text))
        ' PECDestinatario is emitted only when g_UtilizzaWebService2CSolProduzione is True, the
        ' trimmed address is non-empty and FormatoEmailCorretto accepts it. The written value is
        ' then passed through PulisciStringaDaCaratteriSpeciali.
        If g_UtilizzaWebService2CSolProduzione = True Then
            If Trim(PECDestinatario.Text) <> "" Then
                If FormatoEmailCorretto(Trim(PECDestinatario.Text)) Then
                    xmlwriter.WriteElementString("PECDestinatario", Trim(PulisciStringaDaCaratteriSpeciali(PECDestinatario.Text)))
                End If
            End If
        End If
        xmlwriter.WriteEndElement() 'End DatiTrasmissione

        xmlwriter.WriteStartElement("CedentePrestatore")

        xmlwriter.WriteStartElement("DatiAnagrafici")
        xmlwriter.WriteStartElement("IdFiscaleIVA")

        ' Seller VAT identity, trimmed, with the country uppercased. It is always written,
        ' regardless of the third-party or integration flags.
        xmlwriter.WriteElementString("IdPaese", UCase(Trim(IDPaeseCedente.Text)))
        xmlwriter.WriteElementString("IdCodice", Trim(IDCodiceCedente.Text))
        xmlwriter.WriteEndElement()

        ' The seller's CodiceFiscale comes from configuration and is written only for ordinary
        ' invoices, that is, when neither the third-party nor the integration box is ticked. An
        ' 11-character value must pass ControllaPIVA and a 16-character one ControllaCF. Any other
        ' length omits the element.
        If FatturaContoTerzi.Checked = False And FatturaIntegrazione.Checked = False Then
            If g_CodiceFiscaleInseritoInConfigurazioni.Length = 11 Then
                If ControllaPIVA(g_CodiceFiscaleInseritoInConfigurazioni) Then
                    xmlwriter.WriteElementString("CodiceFiscale", UCase(g_CodiceFiscaleInseritoInConfigurazioni))
                End If
            End If
            If g_CodiceFiscaleInseritoInConfigurazioni.Length = 16 Then
                If ControllaCF(g_CodiceFiscaleInseritoInConfigurazioni) Then
                    xmlwriter.WriteElementString("CodiceFiscale", UCase(g_CodiceFiscaleInseritoInConfigurazioni))
                End If
            End If
        End If

        xmlwriter.WriteStartElement("Anagrafica")
        ' A legal person gets Denominazione. Otherwise Nome and Cognome are both written, each
        ' cleaned with PulisciStringaFeXml and trimmed.
        If PersonaGiuridica.Checked = True Then
            xmlwriter.WriteElementString("Denominazione", Trim(PulisciStringaFeXml(DenominazioneCedente.Text)))
        Else
            xmlwriter.WriteElementString("Nome", Trim(PulisciStringaFeXml(NomeCedente.Text)))
            xmlwriter.WriteElementString("Cognome", Trim(PulisciStringaFeXml(CognomeCedente.Text)))
        End If
        xmlwriter.WriteEndElement()
        ' Takes the first four characters of the chosen combo text. A value such as "RF01 -
        ' description" becomes "RF01". Integration and third-party invoices read RegimeFiscale,
        ' and ordinary ones read RegimeFiscaleCedente.
        If FatturaIntegrazione.Checked Or FatturaContoTerzi.Checked Then
            xmlwriter.WriteElementString("RegimeFiscale", Mid(RegimeFiscale.Text, 1, 4))
        Else
            xmlwriter.WriteElementString("RegimeFiscale", Mid(RegimeFiscaleCedente.Text, 1, 4))
        End If
        xmlwriter.WriteEndElement() 'End DatiAnagrafici  

        xmlwriter.WriteStartElement("Sede")
        ' The address is cleaned, trimmed and then passed through TogliPallino. The same chain is
        ' used for every address in the file.
        xmlwriter.WriteElementString("Indirizzo", TogliPallino(Trim(PulisciStringaFeXml(IndirizzoCedente.Text))))
        xmlwriter.WriteElementString("CAP", Trim(CapCedente.Text))
        xmlwriter.WriteElementString("Comune", PulisciStringaFeXml(ComuneCedente.Text))
        ' The seller's Provincia comes from the configured global rather than a form field. It is
        ' skipped for third-party or integration invoices, and also when
        ' ControllaCorrettezzaProvincia rejects it.
        If FatturaContoTerzi.Checked = False And FatturaIntegrazione.Checked = False Then
            If ControllaCorrettezzaProvincia(g_ProvinciaInseritaInConfigurazioni) Then
                xmlwriter.WriteElementString("Provincia", UCase(g_ProvinciaInseritaInConfigurazioni))
            End If
        End If
        xmlwriter.WriteElementString("Nazione", UCase(NazioneCedente.Text))
        xmlwriter.WriteEndElement() 'End Sede  

        ' The permanent-establishment block needs address, CAP and comune all non-blank after
        ' trimming. If any one is missing, the whole block is left out rather than written partly.
        If Not Trim(IndirizzoStabileOrganizzazione.Text) = "" And Not Trim(CapStabileOrganizzazione.Text) = "" And Not Trim(ComuneStabileOrganizzazione.Text) = "" Then
            xmlwriter.WriteStartElement("StabileOrganizzazione")
            xmlwriter.WriteElementString("Indirizzo", TogliPallino(Trim(PulisciStringaFeXml(IndirizzoStabileOrganizzazione.Text))))
            xmlwriter.WriteElementString("CAP", Trim(CapStabileOrganizzazione.Text))
            xmlwriter.WriteElementString("Comune", PulisciStringaFeXml(ComuneStabileOrganizzazione.Text))
            xmlwriter.WriteElementString("Nazione", UCase(NazioneStabileOrganizzazione.Text))
            xmlwriter.WriteEndElement() 'End StabileOrganizzazione    
        End If

        ' The REA block is triggered by an untrimmed Ufficio. A value of only spaces still opens
        ' it and writes an empty Ufficio after Trim.
        If Ufficio.Text <> "" Then
            xmlwriter.WriteStartElement("IscrizioneREA")

            xmlwriter.WriteElementString("Ufficio", UCase(Trim(Ufficio.Text)))
            xmlwriter.WriteElementString("NumeroREA", Trim(NumeroREA.Text))
            ' CapitaleSociale is omitted for zero or negative amounts and otherwise formatted with
            ' g_DecimaliValuta decimals.
            If ConvertiInNumero(CapitaleSociale.Text) > 0 Then
                xmlwriter.WriteElementString("CapitaleSociale", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(CapitaleSociale.Text), g_DecimaliValuta)))
            End If
            ' Both flags are always written inside the block: SU when the box is ticked and SM
            ' when not, LS when ticked and LN when not.
            If SocioUnico.Checked = True Then
                xmlwriter.WriteElementString("SocioUnico", "SU")
            Else
                xmlwriter.WriteElementString("SocioUnico", "SM")
            End If
            If InLiquidazione.Checked = True Then
                xmlwriter.WriteElementString("StatoLiquidazione", "LS")
            Else
                xmlwriter.WriteElementString("StatoLiquidazione", "LN")
            End If
            xmlwriter.WriteEndElement() 'End IscrizioneREA
        End If

        ' Contatti is opened if either field is non-empty, and each child is written only for its
        ' own non-empty field. An empty Contatti element is therefore never produced.
        If Not Telefono.Text = "" Or Not Email.Text = "" Then
            xmlwriter.WriteStartElement("Contatti")
            If Telefono.Text <> "" Then
                xmlwriter.WriteElementString("Telefono", Telefono.Text)
            End If
            If Email.Text <> "" Then
                xmlwriter.WriteElementString("Email", Email.Text)
            End If
            xmlwriter.WriteEndElement() 'End Contatti       
        End If

        ' The blank test is trimmed, but the value is written untrimmed.
        If Trim(RiferimentoAmministrazione.Text) <> "" Then
            xmlwriter.WriteElementString("RiferimentoAmministrazione", RiferimentoAmministrazione.Text)
        End If

        xmlwriter.WriteEndElement() 'End CedentePrestatore 

        xmlwriter.WriteStartElement("CessionarioCommittente")

        xmlwriter.WriteStartElement("DatiAnagrafici")
        ' The buyer's IdFiscaleIVA needs both country and VAT number non-blank. A buyer with only
        ' a fiscal code gets just CodiceFiscale below.
        If Not Trim(Stato.Text) = "" And Not Trim(PartitaIva.Text) = "" Then
            xmlwriter.WriteStartElement("IdFiscaleIVA")
            xmlwriter.WriteElementString("IdPaese", UCase(Trim(Stato.Text)))
            xmlwriter.WriteElementString("IdCodice", Trim(PartitaIva.Text))
            xmlwriter.WriteEndElement() 'End IdFiscaleIVA
        End If

        If Len(Trim(Me.CodiceFiscale.Text)) <> 0 Then
            xmlwriter.WriteElementString("CodiceFiscale", UCase(Trim(Me.CodiceFiscale.Text)))
        End If

        xmlwriter.WriteStartElement("Anagrafica")
        ' Companies and public administrations get Denominazione from RagioneSociale. Every other
        ' buyer type gets Nome and Cognome.
        If AziendaPrivata.Checked = True Or PubblicaAmministrazione.Checked = True Then
            xmlwriter.WriteElementString("Denominazione", Trim(PulisciStringaFeXml(RagioneSociale.Text)))
        Else
            xmlwriter.WriteElementString("Nome", Trim(PulisciStringaFeXml(Nome.Text)))
            xmlwriter.WriteElementString("Cognome", Trim(PulisciStringaFeXml(Cognome.Text)))
        End If
        xmlwriter.WriteEndElement() 'End Anagrafica

        xmlwriter.WriteEndElement() 'End DatiAnagrafici

        xmlwriter.WriteStartElement("Sede")
        xmlwriter.WriteElementString("Indirizzo", TogliPallino(Trim(PulisciStringaFeXml(Indirizzo.Text))))
        xmlwriter.WriteElementString("CAP", Trim(Cap.Text))
        xmlwriter.WriteElementString("Comune", Trim(PulisciStringaFeXml(Comune.Text)))
        ' Provincia is written only when it passes the check and Stato.Text is exactly "IT". The
        ' comparison is on the raw text, so "it" in lowercase leaves Provincia out, even though
        ' Nazione below is uppercased to "IT".
        If ControllaCorrettezzaProvincia(Trim(Provincia.Text)) And Stato.Text = "IT" Then
            '*** non inserire la provincia se è sbagliata o non richiesta
            '*** ... e se non siamo in italia
            xmlwriter.WriteElementString("Provincia", UCase(Trim(Provincia.Text)))
        End If
        xmlwriter.WriteElementString("Nazione", UCase(Stato.Text))

        xmlwriter.WriteEndElement() 'End Sede

        ' Same all-three-fields rule as the seller's permanent establishment, applied to the
        ' buyer's fields.
        If Not Trim(IndirizzoCessionarioStabileOrganizzazione.Text) = "" And Not Trim(CapCessionarioStabileOrganizzazione.Text) = "" And Not Trim(ComuneCessionarioStabileOrganizzazione.Text) = "" Then
            xmlwriter.WriteStartElement("StabileOrganizzazione")
            xmlwriter.WriteElementString("Indirizzo", TogliPallino(Trim(PulisciStringaFeXml(IndirizzoCessionarioStabileOrganizzazione.Text))))
            xmlwriter.WriteElementString("CAP", Trim(CapCessionarioStabileOrganizzazione.Text))
            xmlwriter.WriteElementString("Comune", Trim(PulisciStringaFeXml(ComuneCessionarioStabileOrganizzazione.Text)))
            xmlwriter.WriteElementString("Nazione", UCase(Trim(NazioneCessionarioStabileOrganizzazione.Text)))
            xmlwriter.WriteEndElement() 'End CessionarioStabileOrganizzazione
        End If
        xmlwriter.WriteEndElement() 'End CessionarioCommittente

        ' SoggettoEmittente is written after the buyer block and only for third-party invoices,
        ' with the fixed value CC.
        If FatturaContoTerzi.Checked = True Then
            xmlwriter.WriteStartElement("SoggettoEmittente")
            xmlwriter.WriteString("CC")
            xmlwriter.WriteEndElement() 'End SoggettoEmittente
        End If

        xmlwriter.WriteEndElement() 'End FatturaElettronicaHeader

        xmlwriter.WriteStartElement("FatturaElettronicaBody")

        xmlwriter.WriteStartElement("DatiGenerali")

        xmlwriter.WriteStartElement("DatiGeneraliDocumento")
        ' Uses the first four characters of the document-type text, in the same way as
        ' RegimeFiscale.
        xmlwriter.WriteElementString("TipoDocumento", Mid(TipoDocumentoFE.Text, 1, 4))
        xmlwriter.WriteElementString("Divisa", "EUR") 'Solo Codici appartenenti a lista ISO4217A3

        ' Dates are rebuilt by hand as the year, then the month and day padded to two digits,
        ' joined by hyphens. Month 3 becomes "03". An unparseable DataDocumento makes DateValue
        ' raise and sends control to L0.
        xmlwriter.WriteElementString("Data", DateValue(DataDocumento.Text).Year & "-" & Format(DateValue(DataDocumento.Text).Month, "00") & "-" & Format(DateValue(DataDocumento.Text).Day, "00"))
        ' The series is appended directly after the trimmed number with no separator. Number "15"
        ' with series "/A" gives "15/A", and with series "A" gives "15A".
        If SerieDocumento.Text <> "" Then
            xmlwriter.WriteElementString("Numero", Trim(NumeroDocumento.Text) & SerieDocumento.Text)
        Else
            xmlwriter.WriteElementString("Numero", Trim(NumeroDocumento.Text))
        End If


        ' The withholding type depends only on PersonaGiuridica: RT02 when ticked, RT01 otherwise.
        If AbilitaRitenuta.Checked Then
            ImportoRitenutaAcconto = ConvertiInNumero(TotaleRitenuta.Text)
            xmlwriter.WriteStartElement("DatiRitenuta")

            If PersonaGiuridica.Checked Then
                xmlwriter.WriteElementString("TipoRitenuta", "RT02")
            Else
                xmlwriter.WriteElementString("TipoRitenuta", "RT01")
            End If
            ' Totals may be held as negative values on the form, so the sign is dropped before
            ' writing. For example, -120.50 is written as 120.50.
            If ImportoRitenutaAcconto < 0 Then
                ImportoRitenutaAcconto = ImportoRitenutaAcconto * -1
            End If

            xmlwriter.WriteElementString("ImportoRitenuta", ConvertiInNumeroPerXML(FormatNumber(ImportoRitenutaAcconto, g_DecimaliValuta)))
            xmlwriter.WriteElementString("AliquotaRitenuta", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(PercentualeRitenuta.Text), g_DecimaliValuta)))
            xmlwriter.WriteElementString("CausalePagamento", CodiceCausalePagamentoRitenuta.Text)
            xmlwriter.WriteEndElement()
        End If

        ' The second DatiRitenuta, of type RT04, appears only when its box is ticked and its total
        ' is non-zero. Its sign is dropped the same way.
        If AbilitaEnasarco.Checked Then
            TotaleRitenutaEnasarco = ConvertiInNumero(TotaleEnasarco.Text)
            If TotaleRitenutaEnasarco <> 0 Then
                xmlwriter.WriteStartElement("DatiRitenuta")
                xmlwriter.WriteElementString("TipoRitenuta", "RT04")

                If TotaleRitenutaEnasarco < 0 Then
                    TotaleRitenutaEnasarco = TotaleRitenutaEnasarco * -1
                End If

                xmlwriter.WriteElementString("ImportoRitenuta", ConvertiInNumeroPerXML(FormatNumber(TotaleRitenutaEnasarco, g_DecimaliValuta)))
                xmlwriter.WriteElementString("AliquotaRitenuta", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(PercentualeEnasarco.Text), g_DecimaliValuta)))
                xmlwriter.WriteElementString("CausalePagamento", CodiceCausalePagamentoEnasarco.Text)
                xmlwriter.WriteEndElement()
            End If
        End If

        ' BolloVirtuale SI is written whenever the stamp amount is positive. The amount itself can
        ' be suppressed with NonEsportareImportoBollo.
        If ConvertiInNumero(ImportoBollo.Text) > 0 Then
            xmlwriter.WriteStartElement("DatiBollo")
            xmlwriter.WriteElementString("BolloVirtuale", "SI")
            If NonEsportareImportoBollo.Checked = False Then
                ' A digit count of -1 makes FormatNumber use the computer's regional default
                ' number of decimals, not g_DecimaliValuta.
                xmlwriter.WriteElementString("ImportoBollo", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(ImportoBollo.Text), -1)))
            End If
            xmlwriter.WriteEndElement()
        End If

        '*** gestisco le righe in cui inserisco i valori di cassa previdenziale e rivalsa
        For Indice = 0 To Righe.RowCount - 1
            ' Each grid row whose code is "#CC", compared without regard to case, becomes one
            ' DatiCassaPrevidenziale element. Column 4 supplies the amount, column 8 the VAT code
            ' and column 10 the withholding flag. TipoCassa is cut to four characters of
            ' g_TipoCassaFatturaPA.
            If UCase(Righe.Rows(Indice).Cells(0).FormattedValue) = "#CC" Then
                xmlwriter.WriteStartElement("DatiCassaPrevidenziale")
                xmlwriter.WriteElementString("TipoCassa", Mid(Trim(g_TipoCassaFatturaPA), 1, 4))
                xmlwriter.WriteElementString("AlCassa", ConvertiInNumeroPerXML(FormatNumber(g_PercentualeContributoCassaPrevidenziale)))
                xmlwriter.WriteElementString("ImportoContributoCassa", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(Righe.Rows(Indice).Cells(4).FormattedValue))))
                ' The rate comes from looking up the row's VAT code and is formatted with two
                ' decimals, the same as every other AliquotaIVA in the file.
                xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(Indice).Cells(8).FormattedValue)), 2)))
                ' Here the flag is tested through the cell's Value against True. The detail lines
                ' below test the formatted text against "1" instead.
                If Righe.Rows(Indice).Cells(10).Value = True Then 'Ritenuta
                    xmlwriter.WriteElementString("Ritenuta", "SI")
                End If
                ' For these rows, Natura is written only when the rate is zero and the class of
                ' the code maps to a non-empty natura.
                If ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(Indice).Cells(8).FormattedValue)) = 0 Then
                    NaturaClasseCodiceIva = TrovaClasseCodiceIva(Righe.Rows(Indice).Cells(8).FormattedValue)
                    If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                        xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
                    End If
                End If
                xmlwriter.WriteEndElement()
            End If
            ' "#RI" rows use the same layout, but with the fixed type TC22 and the
            ' g_PercentualeRivalsaINPS percentage.
            If UCase(Righe.Rows(Indice).Cells(0).FormattedValue) = "#RI" Then
                xmlwriter.WriteStartElement("DatiCassaPrevidenziale")
                xmlwriter.WriteElementString("TipoCassa", "TC22")
                xmlwriter.WriteElementString("AlCassa", ConvertiInNumeroPerXML(FormatNumber(g_PercentualeRivalsaINPS)))
                xmlwriter.WriteElementString("ImportoContributoCassa", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(Righe.Rows(Indice).Cells(4).FormattedValue))))
                xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(Indice).Cells(8).FormattedValue)), 2)))
                If Righe.Rows(Indice).Cells(10).Value = True Then 'Ritenuta
                    xmlwriter.WriteElementString("Ritenuta", "SI")
                End If
                If ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(Indice).Cells(8).FormattedValue)) = 0 Then
                    NaturaClasseCodiceIva = TrovaClasseCodiceIva(Righe.Rows(Indice).Cells(8).FormattedValue)
                    If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                        xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
                    End If
                End If
                xmlwriter.WriteEndElement()
            End If
        Next

        ' A discount on the whole document needs its box ticked and a positive percentage.
        If AbilitaScontoNettoDaPagare.Checked And ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) > 0 Then
            xmlwriter.WriteStartElement("ScontoMaggiorazione")
            xmlwriter.WriteElementString("Tipo", "SC")
            xmlwriter.WriteElementString("Percentuale", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(PercentualeScontoNettoDaPagare.Text))))
            ' The amount is LabelNettoDaPagare minus what CalcolaSconto returns for that value and
            ' percentage. If CalcolaSconto returned 90 for a net of 100 at 10%, the Importo would
            ' be 10.00.
            xmlwriter.WriteElementString("Importo", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(LabelNettoDaPagare.Text) - CalcolaSconto(ConvertiInNumero(LabelNettoDaPagare.Text), ConvertiInNumero(PercentualeScontoNettoDaPagare.Text), 0))))
            xmlwriter.WriteEndElement()
        End If

        ' The document total is taken from the form's label as it stands. It is not recomputed
        ' from the lines written below.
        xmlwriter.WriteElementString("ImportoTotaleDocumento", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TotaleDocumento.Text))))

        If Trim(CausaleDocumento.Text) <> "" Then
            xmlwriter.WriteElementString("Causale", Trim(CausaleDocumento.Text))
        End If
        ' Art73 is written only as SI when ticked and is otherwise absent.
        If Art73.Checked Then
            xmlwriter.WriteElementString("Art73", "SI")
        End If
        xmlwriter.WriteEndElement()

        ' The reference grid is scanned six times, once per document kind, so that all elements of
        ' one kind are written together in the order Ordine, Contratto, Convenzione, Ricezione,
        ' Fatture Collegate, DDT. Column 2 holds the kind, 3 the date, 4 the identifier, 5 the job
        ' code, 6 the CUP and 7 the CIG.
        If GrigliaRiferimentiDocumenti.RowCount > 0 Then
            For I = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
                ' The kind is matched by exact text, so a differently spelled kind is silently
                ' skipped.
                If GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue = "Ordine" Then
                    xmlwriter.WriteStartElement("DatiOrdineAcquisto")
                    ' Line links come from the second grid. Column 0 holds the kind, column 1 the
                    ' document identifier and column 2 the line number. Matching compares the
                    ' untrimmed identifiers, while IdDocumento is written trimmed.
                    For A = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount - 1
                        If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(0).FormattedValue = "Ordine" Then
                            If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(1).FormattedValue = GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue Then
                                xmlwriter.WriteElementString("RiferimentoNumeroLinea", GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(2).FormattedValue)
                            End If
                        End If
                    Next
                    ' RiferimentoNumeroLinea entries must precede IdDocumento, so the link loop
                    ' runs first.
                    xmlwriter.WriteElementString("IdDocumento", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue))
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue) = "" Then
                        ' The optional date is written only for a non-blank cell, using the same
                        ' year-month-day rebuild.
                        xmlwriter.WriteElementString("Data", DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Day, "00"))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCommessaConvenzione", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCUP", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCIG", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue))
                    End If
                    xmlwriter.WriteEndElement()
                End If
            Next

            ' Same pattern as the order pass, for contract references.
            For I = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
                If GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue = "Contratto" Then
                    xmlwriter.WriteStartElement("DatiContratto")
                    For A = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount - 1
                        If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(0).FormattedValue = "Contratto" Then
                            If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(1).FormattedValue = GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue Then
                                xmlwriter.WriteElementString("RiferimentoNumeroLinea", GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(2).FormattedValue)
                            End If
                        End If
                    Next
                    xmlwriter.WriteElementString("IdDocumento", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue))
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("Data", DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Day, "00"))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCommessaConvenzione", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCUP", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCIG", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue))
                    End If
                    xmlwriter.WriteEndElement()
                End If
            Next

            ' Same pattern, for agreement references.
            For I = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
                If GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue = "Convenzione" Then
                    xmlwriter.WriteStartElement("DatiConvenzione")
                    For A = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount - 1
                        If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(0).FormattedValue = "Convenzione" Then
                            If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(1).FormattedValue = GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue Then
                                xmlwriter.WriteElementString("RiferimentoNumeroLinea", GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(2).FormattedValue)
                            End If
                        End If
                    Next
                    xmlwriter.WriteElementString("IdDocumento", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue))
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("Data", DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Day, "00"))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCommessaConvenzione", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCUP", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCIG", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue))
                    End If
                    xmlwriter.WriteEndElement()
                End If
            Next

            ' Same pattern, for receipt references.
            For I = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
                If GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue = "Ricezione" Then
                    xmlwriter.WriteStartElement("DatiRicezione")
                    For A = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount - 1
                        If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(0).FormattedValue = "Ricezione" Then
                            If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(1).FormattedValue = GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue Then
                                xmlwriter.WriteElementString("RiferimentoNumeroLinea", GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(2).FormattedValue)
                            End If
                        End If
                    Next
                    xmlwriter.WriteElementString("IdDocumento", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue))
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("Data", DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Day, "00"))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCommessaConvenzione", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCUP", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCIG", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue))
                    End If
                    xmlwriter.WriteEndElement()
                End If
            Next

            ' Same pattern, for linked-invoice references.
            For I = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
                If GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue = "Fatture Collegate" Then
                    xmlwriter.WriteStartElement("DatiFattureCollegate")
                    For A = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount - 1
                        If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(0).FormattedValue = "Fatture Collegate" Then
                            If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(1).FormattedValue = GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue Then
                                xmlwriter.WriteElementString("RiferimentoNumeroLinea", GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(2).FormattedValue)
                            End If
                        End If
                    Next
                    xmlwriter.WriteElementString("IdDocumento", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue))
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("Data", DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Day, "00"))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCommessaConvenzione", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(5).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCUP", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(6).FormattedValue))
                    End If
                    If Not Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue) = "" Then
                        xmlwriter.WriteElementString("CodiceCIG", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(7).FormattedValue))
                    End If
                    xmlwriter.WriteEndElement()
                End If
            Next

            For I = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
                ' Delivery notes use a different sequence. Number and date come first, then the
                ' linked line numbers. The date is written without a blank check, so an empty date
                ' cell makes DateValue raise and ends at L0.
                If GrigliaRiferimentiDocumenti.Rows(I).Cells(2).FormattedValue = "DDT" Then
                    xmlwriter.WriteStartElement("DatiDDT")
                    xmlwriter.WriteElementString("NumeroDDT", Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue))
                    xmlwriter.WriteElementString("DataDDT", DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaRiferimentiDocumenti.Rows(I).Cells(3).FormattedValue)).Day, "00"))
                    For A = 0 To GrigliaCollegamentiRigheRiferimentiDocumenti.RowCount - 1
                        If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(0).FormattedValue = "DDT" Then
                            If GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(1).FormattedValue = GrigliaRiferimentiDocumenti.Rows(I).Cells(4).FormattedValue Then
                                xmlwriter.WriteElementString("RiferimentoNumeroLinea", GrigliaCollegamentiRigheRiferimentiDocumenti.Rows(A).Cells(2).FormattedValue)
                            End If
                        End If
                    Next
                    xmlwriter.WriteEndElement()
                End If
            Next

        End If

        ' DatiTrasporto is needed either for a valid carrier, meaning the box is ticked, the VAT
        ' number passes ControllaPIVA and the name is non-blank, or for any non-blank delivery
        ' address.
        If DatiAccompagnatori.Checked Then
            If ControllaPIVA(Trim(PartitaIvaVettore.Text)) And Not Trim(RagioneSocialeVettore.Text) = "" Then
                EsportaDatiAccompagnatori = True
            End If
        End If
        If Not Trim(IndirizzoDestinazione.Text) = "" Then
            EsportaDatiAccompagnatori = True
        End If
        If EsportaDatiAccompagnatori = True Then
            xmlwriter.WriteStartElement("DatiTrasporto")
            ' Carrier and transport details are written only when the box is ticked. With the box
            ' off and only a delivery address filled, DatiTrasporto holds at most IndirizzoResa.
            If DatiAccompagnatori.Checked Then
                If ControllaPIVA(Trim(PartitaIvaVettore.Text)) And Not Trim(RagioneSocialeVettore.Text) = "" Then
                    xmlwriter.WriteStartElement("DatiAnagraficiVettore")
                    xmlwriter.WriteStartElement("IdFiscaleIVA")
                    ' The carrier's country is fixed to IT whatever the carrier's VAT number is.
                    xmlwriter.WriteElementString("IdPaese", "IT")
                    xmlwriter.WriteElementString("IdCodice", Trim(PartitaIvaVettore.Text))
                    xmlwriter.WriteEndElement()
                    xmlwriter.WriteStartElement("Anagrafica")
                    xmlwriter.WriteElementString("Denominazione", Trim(PulisciStringaFeXml(RagioneSocialeVettore.Text)))
                    xmlwriter.WriteEndElement()
                    xmlwriter.WriteEndElement()
                End If
                If Trim(TrasportoAMezzoDi.Text) <> "" Then
                    xmlwriter.WriteElementString("MezzoTrasporto", Trim(TrasportoAMezzoDi.Text))
                End If
                ' CausaleTrasporto reuses the document's CausaleDocumento text. No separate
                ' transport reason is read.
                If Trim(CausaleDocumento.Text) <> "" Then
                    xmlwriter.WriteElementString("CausaleTrasporto", Trim(CausaleDocumento.Text))
                End If
                If Val(Colli.Text) > 0 Then
                    ' Val reads the leading numeric part of the text. "3 colli" gives 3, and text
                    ' without a leading number gives 0, which omits the element.
                    xmlwriter.WriteElementString("NumeroColli", Val(Colli.Text))
                End If
                If Trim(Aspetto.Text) <> "" Then
                    xmlwriter.WriteElementString("Descrizione", Trim(Aspetto.Text))
                End If
                If Trim(UMPeso.Text) <> "" Then
                    xmlwriter.WriteElementString("UnitaMisuraPeso", Trim(UMPeso.Text))
                End If
                If ConvertiInNumero(Peso.Text) > 0 Then
                    ' The gross weight is always formatted with two decimals, regardless of the
                    ' global decimal settings.
                    xmlwriter.WriteElementString("PesoLordo", ConvertiInNumeroPerXML(Format(ConvertiInNumero(Peso.Text), "0.00")))
                End If
                ' The start date is written only when IsDateCris accepts the trimmed text, so an
                ' invalid date is skipped rather than raising.
                If IsDateCris(Trim(DataInizioTrasporto.Text)) Then
                    xmlwriter.WriteElementString("DataInizioTrasporto", DateValue(Trim(DataInizioTrasporto.Text)).Year & "-" & Format(DateValue(Trim(DataInizioTrasporto.Text)).Month, "00") & "-" & Format(DateValue(Trim(DataInizioTrasporto.Text)).Day, "00"))
                End If
            End If

            ' IndirizzoResa needs address, CAP and comune all non-blank. An address alone sets the
            ' flag above but writes no IndirizzoResa.
            If Not Trim(IndirizzoDestinazione.Text) = "" And Not Trim(CapDestinazione.Text) = "" And Not Trim(ComuneDestinazione.Text) = "" Then
                xmlwriter.WriteStartElement("IndirizzoResa")
                xmlwriter.WriteElementString("Indirizzo", TogliPallino(Trim(PulisciStringaFeXml(IndirizzoDestinazione.Text))))
                ' The check is on the seller's IdPaese, not the destination country. A non-IT
                ' seller always gets CAP 00000 here.
                If UCase(IDPaeseCedente.Text) <> "IT" Then
                    xmlwriter.WriteElementString("CAP", "00000")
                Else
                    xmlwriter.WriteElementString("CAP", Trim(CapDestinazione.Text))
                End If
                xmlwriter.WriteElementString("Comune", Trim(PulisciStringaFeXml(ComuneDestinazione.Text)))
                If Not Trim(ProvinciaDestinazione.Text) = "" Then
                    xmlwriter.WriteElementString("Provincia", UCase(Trim(ProvinciaDestinazione.Text)))
                End If
                ' A two-character destination country is used uppercased. Anything else, including
                ' blank, falls back to IT.
                If Trim(StatoDestinazione.Text).Length = 2 Then
                    xmlwriter.WriteElementString("Nazione", UCase(Trim(StatoDestinazione.Text)))
                Else
                    xmlwriter.WriteElementString("Nazione", "IT")
                End If
                xmlwriter.WriteEndElement()
            End If
            ' Closes DatiTrasporto. It must come before DatiGenerali is closed on the next line.
            xmlwriter.WriteEndElement()
        End If
        xmlwriter.WriteEndElement() 'End DatiGenerali
        ' Everything from here to the matching WriteEndElement is DatiBeniServizi. Detail lines
        ' come first and summaries follow, as the sequence requires.
        xmlwriter.WriteStartElement("DatiBeniServizi")

        ' Numbering restarts from zero for this document, so the first line written is number 1.
        NumRiga = 0

        ' Two layouts exist for the detail lines. The normal one writes article codes, discounts,
        ' withholding flags and extra data. Model X writes only description, quantity, prices,
        ' rate, natura and the form-level extra data.
        If ModelloX.Checked = False Then

            For I = 0 To Righe.RowCount - 1
                Descrizione = ""
                ' A row becomes a priced line only if its quantity is above 0, its description is
                ' non-blank, its code is neither the rivalsa nor the cassa code, and its VAT code
                ' is non-empty. Every other row falls to the descriptive branch.
                If ConvertiInNumeroPerDB(Righe.Rows(I).Cells(3).FormattedValue) > 0 And Not Trim(Righe.Rows(I).Cells(1).FormattedValue) = "" And UCase(Righe.Rows(I).Cells(0).FormattedValue) <> UCase(g_CodiceRigaRivalsaINPS) And UCase(Righe.Rows(I).Cells(0).FormattedValue) <> UCase(g_CodiceRigaContributoCassaPrevidenziale) And Righe.Rows(I).Cells(8).FormattedValue <> "" Then
                    NumRiga = NumRiga + 1
                    xmlwriter.WriteStartElement("DettaglioLinee")

                    xmlwriter.WriteElementString("NumeroLinea", NumRiga)

                    If Trim(Righe.Rows(I).Cells(0).FormattedValue) <> "" Then
                        ' The codes in VCodiciArticoloFatturaPA are read right after the call.
                        ' Pairs are taken from index 1 to 10, with the type in column 1 and the
                        ' value in column 2, stopping at the first empty type. At most ten extra
                        ' codes are written.
                        If EsistenzaCodiciArticoloFatturaPA(Righe.Rows(I).Cells(0).FormattedValue) Then
                            For A = 1 To 10
                                If VCodiciArticoloFatturaPA(A, 1) = "" Then
                                    Exit For
                                Else
                                    xmlwriter.WriteStartElement("CodiceArticolo")
                                    xmlwriter.WriteElementString("CodiceTipo", Trim(PulisciStringaFeXml(VCodiciArticoloFatturaPA(A, 1))))
                                    xmlwriter.WriteElementString("CodiceValore", Trim(PulisciStringaFeXml(VCodiciArticoloFatturaPA(A, 2))))
                                    xmlwriter.WriteEndElement()
                                End If
                            Next
                        End If
                        ' The row's own code is added last unless suppressed. Its type label is
                        ' EtichettaCodiceArticoloCliente, or CodArt when that is blank.
                        If NonEsportareCodiciArticolo.Checked = False Then
                            xmlwriter.WriteStartElement("CodiceArticolo")
                            If Trim(EtichettaCodiceArticoloCliente.Text) = "" Then
                                xmlwriter.WriteElementString("CodiceTipo", "CodArt")
                            Else
                                xmlwriter.WriteElementString("CodiceTipo", Trim(EtichettaCodiceArticoloCliente.Text))
                            End If
                            xmlwriter.WriteElementString("CodiceValore", Trim(PulisciStringaFeXml(Righe.Rows(I).Cells(0).FormattedValue)))
                            xmlwriter.WriteEndElement()
                        End If
                    End If

                    Descrizione = Righe.Rows(I).Cells(1).FormattedValue

                    Descrizione = PulisciStringaFeXml(Descrizione)

                    ' After cleaning, descriptions longer than 1000 characters keep only the first
                    ' 1000.
                    If Len(Descrizione) > 1000 Then
                        xmlwriter.WriteElementString("Descrizione", Descrizione.ToString.Substring(0, 1000))
                    Else
                        xmlwriter.WriteElementString("Descrizione", Descrizione)
                    End If

                    Quantita = ConvertiInNumero(Righe.Rows(I).Cells(3).FormattedValue)

                    xmlwriter.WriteElementString("Quantita", ConvertiInNumeroPerXML(FormatNumber(Quantita, DecimaliQta)))

                    If Trim(Righe.Rows(I).Cells(2).FormattedValue) <> "" Then
                        xmlwriter.WriteElementString("UnitaMisura", Trim(Righe.Rows(I).Cells(2).FormattedValue))
                    End If

                    ' When prices include VAT, the unit price is reduced with SottraiIva using the
                    ' row's rate. The total is then read from column 15 instead of column 9.
                    If IvaInclusa.Checked = False Then
                        PrezzoUnitario = ConvertiInNumero(Righe.Rows(I).Cells(4).FormattedValue)
                    Else
                        PrezzoUnitario = SottraiIva(ConvertiInNumero(Righe.Rows(I).Cells(4).FormattedValue), TrovaValoreCodiceIva(Righe.Rows(I).Cells(8).FormattedValue))
                    End If

                    ScontoRiga = PulisciStringaCampoScontoTEXT(Righe.Rows(I).Cells(5).FormattedValue)

                    If IvaInclusa.Checked = False Then
                        PrezzoTotale = ConvertiInNumero(Righe.Rows(I).Cells(9).FormattedValue)
                    Else
                        PrezzoTotale = ConvertiInNumero(Righe.Rows(I).Cells(15).FormattedValue)
                    End If
                    ' A VAT-inclusive unit price is written with 8 decimals to limit rounding
                    ' after VAT is removed. Otherwise DecimaliPrezzo is used.
                    If IvaInclusa.Checked = False Then
                        xmlwriter.WriteElementString("PrezzoUnitario", ConvertiInNumeroPerXML(FormatNumber(PrezzoUnitario, DecimaliPrezzo)))
                    Else
                        xmlwriter.WriteElementString("PrezzoUnitario", ConvertiInNumeroPerXML(FormatNumber(PrezzoUnitario, 8)))
                    End If
                    '{SCONTI}
                    If ScontoRiga <> "" Then
                        J = 1
                        ' Discounts are read by position from the row's discount text until
                        ' ValorePercentualeScontoDaTesto returns 0 or less. If it returns 10 for
                        ' J=1, 5 for J=2 and 0 for J=3, two SC elements of 10.00 and 5.00 are
                        ' written.
                        Do While ValorePercentualeScontoDaTesto(ScontoRiga, J) > 0
                            xmlwriter.WriteStartElement("ScontoMaggiorazione")
                            xmlwriter.WriteElementString("Tipo", "SC")
                            xmlwriter.WriteElementString("Percentuale", ConvertiInNumeroPerXML(FormatNumber(ValorePercentualeScontoDaTesto(ScontoRiga, J), 2)))
                            xmlwriter.WriteEndElement()
                            J = J + 1
                        Loop
                    End If
                    '{/SCONTI}
                    xmlwriter.WriteElementString("PrezzoTotale", ConvertiInNumeroPerXML(FormatNumber(PrezzoTotale, g_DecimaliValuta)))
                    ' The rate comes from the row's VAT code with two decimals. The line total
                    ' above uses g_DecimaliValuta.
                    xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(I).Cells(8).FormattedValue)), 2)))

                    ' Ritenuta SI is written when the formatted flag cell reads exactly "1".
                    If Righe.Rows(I).Cells(10).FormattedValue = "1" Then
                        xmlwriter.WriteElementString("Ritenuta", "SI")
                    End If

                    ' Unlike the cassa rows, natura here is written whenever the code's class maps
                    ' to a non-empty natura, whatever the rate.
                    NaturaClasseCodiceIva = TrovaClasseCodiceIva(Righe.Rows(I).Cells(8).FormattedValue)
                    If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                        xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
                    End If


                    ' The same administration reference is repeated on every priced line.
                    If Not Trim(RiferimentoAmministrazioneRighe.Text) = "" Then
                        xmlwriter.WriteElementString("RiferimentoAmministrazione", Trim(RiferimentoAmministrazioneRighe.Text))
                    End If
                    ' Column 18 carries the lot, written as LOTTO with the lot text. Column 19
                    ' adds a RiferimentoData only when it holds a valid date.
                    If Righe.Rows(I).Cells(18).FormattedValue <> "" Then
                        xmlwriter.WriteStartElement("AltriDatiGestionali")
                        xmlwriter.WriteElementString("TipoDato", "LOTTO")
                        xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(Righe.Rows(I).Cells(18).FormattedValue)))
                        If IsDateCris(Righe.Rows(I).Cells(19).FormattedValue) Then
                            xmlwriter.WriteElementString("RiferimentoData", DateValue(Trim(Righe.Rows(I).Cells(19).FormattedValue)).Year & "-" & Format(DateValue(Trim(Righe.Rows(I).Cells(19).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(Righe.Rows(I).Cells(19).FormattedValue)).Day, "00"))
                        End If
                        xmlwriter.WriteEndElement()
                    End If

                    ' Column 14 is exported under the tag name held in
                    ' g_NomeCodiceIdentificativoArticolo.
                    If Righe.Rows(I).Cells(14).FormattedValue <> "" Then
                        xmlwriter.WriteStartElement("AltriDatiGestionali")
                        xmlwriter.WriteElementString("TipoDato", Trim(PulisciStringaFeXml(g_NomeCodiceIdentificativoArticolo)))
                        xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(Righe.Rows(I).Cells(14).FormattedValue)))
                        xmlwriter.WriteEndElement()
                    End If

                    ' A gift line, meaning code "OM" with a negative unit price, gets an OMAGGIO
                    ' note explaining the reversal.
                    If Trim(Righe.Rows(I).Cells(8).FormattedValue) = "OM" And PrezzoUnitario < 0 Then
                        xmlwriter.WriteStartElement("AltriDatiGestionali")
                        xmlwriter.WriteElementString("TipoDato", "OMAGGIO")
                        xmlwriter.WriteElementString("RiferimentoTesto", "Storno importo per imponibile omaggio")
                        xmlwriter.WriteEndElement()
                    End If

                    If GrigliaAltriDati.RowCount > 0 Then
                        For A = 0 To GrigliaAltriDati.RowCount - 1
                            If Val(GrigliaAltriDati.Rows(A).Cells(6).FormattedValue) = I Then
                                xmlwriter.WriteStartElement("AltriDatiGestionali")
                                xmlwriter.WriteElementString("TipoDato", UCase(Trim(PulisciStringaFeXml(GrigliaAltriDati.Rows(A).Cells(8).FormattedValue))))
                                If Not Trim(GrigliaAltriDati.Rows(A).Cells(9).FormattedValue) = "" Then
                                    xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(GrigliaAltriDati.Rows(A).Cells(9).FormattedValue)))
                                End If
                                If Not ConvertiInNumero(GrigliaAltriDati.Rows(A).Cells(10).FormattedValue) = 0 Then
                                    xmlwriter.WriteElementString("RiferimentoNumero", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(GrigliaAltriDati.Rows(A).Cells(10).FormattedValue), 2)))
                                End If
                                If IsDateCris(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue) Then
                                    xmlwriter.WriteElementString("RiferimentoData", DateValue(Trim(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue)).Day, "00"))
                                End If
                                xmlwriter.WriteEndElement()
                            End If
                        Next
                    End If

                    '*** Esportazione dei valori presenti nel campo "TipoDato" e "RiferimentoTesto"
                    If Trim(TipoDato.Text) <> "" Then
                        ' The form-level TipoDato block is repeated inside every exported line.
                        ' The number and date are each added only when non-zero or valid.
                        xmlwriter.WriteStartElement("AltriDatiGestionali")
                        xmlwriter.WriteElementString("TipoDato", UCase(Trim(PulisciStringaFeXml(TipoDato.Text))))
                        If Not Trim(RiferimentoTesto.Text) = "" Then
                            xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(RiferimentoTesto.Text)))
                        End If
                        If Not ConvertiInNumero(RiferimentoNumero.Text) = 0 Then
                            xmlwriter.WriteElementString("RiferimentoNumero", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(RiferimentoNumero.Text), 2)))
                        End If
                        If IsDateCris(RiferimentoData.Text) Then
                            xmlwriter.WriteElementString("RiferimentoData", DateValue(Trim(RiferimentoData.Text)).Year & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Month, "00") & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Day, "00"))
                        End If
                        xmlwriter.WriteEndElement()
                    End If

                    ' Closes this DettaglioLinee. It must follow every child written above.
                    xmlwriter.WriteEndElement()

                Else
                    ' Descriptive rows are exported only when the option is ticked, the code is
                    ' not rivalsa or cassa, the VAT code is empty, the price is 0 and the
                    ' description is non-blank. Any other row is dropped without output.
                    If EsportaRigheDescrittive.Checked Then
                        If UCase(Righe.Rows(I).Cells(0).FormattedValue) <> UCase(g_CodiceRigaRivalsaINPS) And UCase(Righe.Rows(I).Cells(0).FormattedValue) <> UCase(g_CodiceRigaContributoCassaPrevidenziale) Then
                            If Righe.Rows(I).Cells(8).FormattedValue = "" And ConvertiInNumero(Righe.Rows(I).Cells(4).FormattedValue) = 0 Then
                                If Not Trim(Righe.Rows(I).Cells(1).FormattedValue) = "" Then

                                    NumRiga = NumRiga + 1
                                    xmlwriter.WriteStartElement("DettaglioLinee")

                                    xmlwriter.WriteElementString("NumeroLinea", NumRiga)

                                    ' Article codes go on a descriptive row only when it has a
                                    ' code and a positive quantity.
                                    If Not Trim(Righe.Rows(I).Cells(0).FormattedValue) = "" And ConvertiInNumeroPerDB(Righe.Rows(I).Cells(3).FormattedValue) > 0 Then
                                        If EsistenzaCodiciArticoloFatturaPA(Righe.Rows(I).Cells(0).FormattedValue) Then
                                            For A = 1 To 10
                                                If VCodiciArticoloFatturaPA(A, 1) = "" Then
                                                    Exit For
                                                Else
                                                    xmlwriter.WriteStartElement("CodiceArticolo")
                                                    xmlwriter.WriteElementString("CodiceTipo", Trim(PulisciStringaFeXml(VCodiciArticoloFatturaPA(A, 1))))
                                                    xmlwriter.WriteElementString("CodiceValore", Trim(PulisciStringaFeXml(VCodiciArticoloFatturaPA(A, 2))))
                                                    xmlwriter.WriteEndElement()
                                                End If
                                            Next
                                        End If
                                        If NonEsportareCodiciArticolo.Checked = False Then
                                            xmlwriter.WriteStartElement("CodiceArticolo")
                                            If Trim(EtichettaCodiceArticoloCliente.Text) = "" Then
                                                xmlwriter.WriteElementString("CodiceTipo", "CodArt")
                                            Else
                                                xmlwriter.WriteElementString("CodiceTipo", Trim(EtichettaCodiceArticoloCliente.Text))
                                            End If
                                            xmlwriter.WriteElementString("CodiceValore", Trim(PulisciStringaFeXml(Righe.Rows(I).Cells(0).FormattedValue)))
                                            xmlwriter.WriteEndElement()
                                        End If
                                    End If

                                    Descrizione = Righe.Rows(I).Cells(1).FormattedValue

                                    Descrizione = PulisciStringaFeXml(Descrizione)

                                    If Len(Descrizione) > 1000 Then
                                        xmlwriter.WriteElementString("Descrizione", Descrizione.ToString.Substring(0, 1000))
                                    Else
                                        xmlwriter.WriteElementString("Descrizione", Descrizione)
                                    End If
                                    ' Quantity is written only when the cell's formatted text is
                                    ' non-empty.
                                    If Not Righe.Rows(I).Cells(3).FormattedValue = "" Then
                                        xmlwriter.WriteElementString("Quantita", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(Righe.Rows(I).Cells(3).FormattedValue), DecimaliQta)))
                                    End If
                                    If Trim(Righe.Rows(I).Cells(2).FormattedValue) <> "" Then
                                        xmlwriter.WriteElementString("UnitaMisura", Trim(Righe.Rows(I).Cells(2).FormattedValue))
                                    End If
                                    ' Prices are fixed to 0.00 as literal text.
                                    xmlwriter.WriteElementString("PrezzoUnitario", "0.00")
                                    xmlwriter.WriteElementString("PrezzoTotale", "0.00")
                                    ' The rate and natura come from the code chosen at the start,
                                    ' not from the row, because these rows have no VAT code.
                                    xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Text)), 2)))

                                    NaturaClasseCodiceIva = TrovaClasseCodiceIva(CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Text)
                                    If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                                        xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
                                    End If

                                    ' Extra-data rows attach to descriptive lines by grid row
                                    ' index, in the same way as priced lines.
                                    If GrigliaAltriDati.RowCount > 0 Then
                                        For A = 0 To GrigliaAltriDati.RowCount - 1
                                            If Val(GrigliaAltriDati.Rows(A).Cells(6).FormattedValue) = I Then
                                                xmlwriter.WriteStartElement("AltriDatiGestionali")
                                                xmlwriter.WriteElementString("TipoDato", UCase(Trim(PulisciStringaFeXml(GrigliaAltriDati.Rows(A).Cells(8).FormattedValue))))
                                                If Not Trim(GrigliaAltriDati.Rows(A).Cells(9).FormattedValue) = "" Then
                                                    xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(GrigliaAltriDati.Rows(A).Cells(9).FormattedValue)))
                                                End If
                                                If Not ConvertiInNumero(GrigliaAltriDati.Rows(A).Cells(10).FormattedValue) = 0 Then
                                                    xmlwriter.WriteElementString("RiferimentoNumero", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(GrigliaAltriDati.Rows(A).Cells(10).FormattedValue), 2)))
                                                End If
                                                If IsDateCris(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue) Then
                                                    xmlwriter.WriteElementString("RiferimentoData", DateValue(Trim(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue)).Year & "-" & Format(DateValue(Trim(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue)).Month, "00") & "-" & Format(DateValue(Trim(GrigliaAltriDati.Rows(A).Cells(11).FormattedValue)).Day, "00"))
                                                End If
                                                xmlwriter.WriteEndElement()
                                            End If
                                        Next
                                    End If

                                    ' The form-level TipoDato block is repeated on descriptive
                                    ' lines too.
                                    If Trim(TipoDato.Text) <> "" Then
                                        xmlwriter.WriteStartElement("AltriDatiGestionali")
                                        xmlwriter.WriteElementString("TipoDato", UCase(Trim(PulisciStringaFeXml(TipoDato.Text))))
                                        If Not Trim(RiferimentoTesto.Text) = "" Then
                                            xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(RiferimentoTesto.Text)))
                                        End If
                                        If Not ConvertiInNumero(RiferimentoNumero.Text) = 0 Then
                                            xmlwriter.WriteElementString("RiferimentoNumero", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(RiferimentoNumero.Text), 2)))
                                        End If
                                        If IsDateCris(RiferimentoData.Text) Then
                                            xmlwriter.WriteElementString("RiferimentoData", DateValue(Trim(RiferimentoData.Text)).Year & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Month, "00") & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Day, "00"))
                                        End If
                                        xmlwriter.WriteEndElement()
                                    End If

                                    xmlwriter.WriteEndElement()

                                End If
                            End If
                        End If
                    End If
                End If
            Next

        Else '****** ESPORTAZIONE CON IL MODELLO "X"

            ' The model X pass walks the same grid and increments the same NumRiga counter.
            For I = 0 To Righe.RowCount - 1
                Descrizione = ""
                ' A row qualifies with a positive quantity, a non-blank description and a VAT code
                ' for which EsistenzaCodiceIva returns True. There is no exclusion of rivalsa or
                ' cassa codes here.
                If ConvertiInNumeroPerDB(Righe.Rows(I).Cells(3).FormattedValue) > 0 And Not Trim(Righe.Rows(I).Cells(1).FormattedValue) = "" And EsistenzaCodiceIva(Righe.Rows(I).Cells(8).FormattedValue) Then
                    NumRiga = NumRiga + 1
                    xmlwriter.WriteStartElement("DettaglioLinee")

                    xmlwriter.WriteElementString("NumeroLinea", NumRiga)

                    Descrizione = PulisciStringaFeXml(Trim(Righe.Rows(I).Cells(1).FormattedValue))

                    If Len(Descrizione) > 1000 Then
                        xmlwriter.WriteElementString("Descrizione", Descrizione.ToString.Substring(0, 1000))
                    Else
                        xmlwriter.WriteElementString("Descrizione", Descrizione)
                    End If

                    Quantita = ConvertiInNumero(Righe.Rows(I).Cells(3).FormattedValue)
                    xmlwriter.WriteElementString("Quantita", ConvertiInNumeroPerXML(FormatNumber(Quantita, DecimaliQta)))

                    If IvaInclusa.Checked = False Then
                        PrezzoUnitario = ConvertiInNumero(Righe.Rows(I).Cells(4).FormattedValue)
                    Else
                        PrezzoUnitario = SottraiIva(ConvertiInNumero(Righe.Rows(I).Cells(4).FormattedValue), TrovaValoreCodiceIva(Righe.Rows(I).Cells(8).FormattedValue))
                    End If

                    If IvaInclusa.Checked = False Then
                        PrezzoTotale = ConvertiInNumero(Righe.Rows(I).Cells(9).FormattedValue)
                    Else
                        ' With VAT included, the total is quantity times the VAT-free unit price,
                        ' not a grid column. If SottraiIva gave 10.00 for a price of 12.20 at 22%,
                        ' 2 units would give 20.00.
                        PrezzoTotale = ConvertiInNumero(Righe.Rows(I).Cells(3).FormattedValue) * SottraiIva(ConvertiInNumero(Righe.Rows(I).Cells(4).FormattedValue), TrovaValoreCodiceIva(Righe.Rows(I).Cells(8).FormattedValue))
                    End If

                    If IvaInclusa.Checked = False Then
                        xmlwriter.WriteElementString("PrezzoUnitario", ConvertiInNumeroPerXML(FormatNumber(PrezzoUnitario, DecimaliPrezzo)))
                    Else
                        xmlwriter.WriteElementString("PrezzoUnitario", ConvertiInNumeroPerXML(FormatNumber(PrezzoUnitario, 8)))
                    End If

                    xmlwriter.WriteElementString("PrezzoTotale", ConvertiInNumeroPerXML(FormatNumber(PrezzoTotale, g_DecimaliValuta)))
                    xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(I).Cells(8).FormattedValue)), 2)))

                    NaturaClasseCodiceIva = TrovaClasseCodiceIva(Righe.Rows(I).Cells(8).FormattedValue)
                    If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                        xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
                    End If

                    If Trim(TipoDato.Text) <> "" Then
                        xmlwriter.WriteStartElement("AltriDatiGestionali")
                        xmlwriter.WriteElementString("TipoDato", UCase(Trim(PulisciStringaFeXml(TipoDato.Text))))
                        If Not Trim(RiferimentoTesto.Text) = "" Then
                            xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(RiferimentoTesto.Text)))
                        End If
                        If Not ConvertiInNumero(RiferimentoNumero.Text) = 0 Then
                            xmlwriter.WriteElementString("RiferimentoNumero", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(RiferimentoNumero.Text), 2)))
                        End If
                        If IsDateCris(RiferimentoData.Text) Then
                            xmlwriter.WriteElementString("RiferimentoData", DateValue(Trim(RiferimentoData.Text)).Year & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Month, "00") & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Day, "00"))
                        End If
                        xmlwriter.WriteEndElement()
                    End If

                    xmlwriter.WriteEndElement()

                Else
                    ' Model X descriptive rows need the option ticked, an empty VAT code, a zero
                    ' price and a non-blank description.
                    If EsportaRigheDescrittive.Checked Then
                        If Righe.Rows(I).Cells(8).FormattedValue = "" And ConvertiInNumero(Righe.Rows(I).Cells(4).FormattedValue) = 0 Then
                            If Not Trim(Righe.Rows(I).Cells(1).FormattedValue) = "" Then
                                NumRiga = NumRiga + 1
                                xmlwriter.WriteStartElement("DettaglioLinee")

                                xmlwriter.WriteElementString("NumeroLinea", NumRiga)

                                Descrizione = PulisciStringaFeXml(Righe.Rows(I).Cells(1).FormattedValue)

                                If Len(Descrizione) > 1000 Then
                                    xmlwriter.WriteElementString("Descrizione", Descrizione.ToString.Substring(0, 1000))
                                Else
                                    xmlwriter.WriteElementString("Descrizione", Descrizione)
                                End If

                                ' Here quantity is skipped when it converts to 0. The normal
                                ' layout tests for an empty cell instead.
                                If Not ConvertiInNumero(Righe.Rows(I).Cells(3).FormattedValue) = 0 Then
                                    xmlwriter.WriteElementString("Quantita", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(Righe.Rows(I).Cells(3).FormattedValue), DecimaliQta)))
                                End If

                                xmlwriter.WriteElementString("PrezzoUnitario", "0.00")
                                xmlwriter.WriteElementString("PrezzoTotale", "0.00")

                                xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Text)), 2)))
                                NaturaClasseCodiceIva = TrovaClasseCodiceIva(CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive.Text)

                                If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                                    xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
                                End If

                                If Trim(TipoDato.Text) <> "" Then
                                    xmlwriter.WriteStartElement("AltriDatiGestionali")
                                    xmlwriter.WriteElementString("TipoDato", UCase(Trim(PulisciStringaFeXml(TipoDato.Text))))
                                    If Not Trim(RiferimentoTesto.Text) = "" Then
                                        xmlwriter.WriteElementString("RiferimentoTesto", Trim(PulisciStringaFeXml(RiferimentoTesto.Text)))
                                    End If
                                    If Not ConvertiInNumero(RiferimentoNumero.Text) = 0 Then
                                        ' This variant writes the absolute value through CStr
                                        ' without fixed decimals. -3.5 is written from "3.5".
                                        xmlwriter.WriteElementString("RiferimentoNumero", ConvertiInNumeroPerXML(CStr(Math.Abs(ConvertiInNumero(RiferimentoNumero.Text)))))
                                    End If
                                    If IsDateCris(RiferimentoData.Text) Then
                                        xmlwriter.WriteElementString("RiferimentoData", DateValue(Trim(RiferimentoData.Text)).Year & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Month, "00") & "-" & Format(DateValue(Trim(RiferimentoData.Text)).Day, "00"))
                                    End If
                                    xmlwriter.WriteEndElement()
                                End If

                                xmlwriter.WriteEndElement()

                            End If
                        End If
                    End If
                End If
            Next

        End If

        ' Incidental expenses become an extra line of type AC with quantity 1. It is numbered
        ' after all grid lines.
        If ConvertiInNumero(ImportoSpese.Text) > 0 Then
            NumRiga = NumRiga + 1
            xmlwriter.WriteStartElement("DettaglioLinee")

            xmlwriter.WriteElementString("NumeroLinea", NumRiga)
            xmlwriter.WriteElementString("TipoCessionePrestazione", "AC")
            xmlwriter.WriteElementString("Descrizione", Trim(DescrizioneSpese.Text))
            xmlwriter.WriteElementString("Quantita", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero("1"), DecimaliQta)))
            ' FormatNumber is given the text box contents directly, so VB converts the string to a
            ' number under the current culture.
            xmlwriter.WriteElementString("PrezzoUnitario", ConvertiInNumeroPerXML(FormatNumber(ImportoSpese.Text, g_DecimaliValuta)))
            xmlwriter.WriteElementString("PrezzoTotale", ConvertiInNumeroPerXML(FormatNumber(ImportoSpese.Text, g_DecimaliValuta)))
            xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(Trim(IvaSpese.Text))), 2)))

            NaturaClasseCodiceIva = TrovaClasseCodiceIva(Trim(IvaSpese.Text))
            If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
            End If

            xmlwriter.WriteEndElement()
        End If

        ' Collection costs follow the same pattern, with their own description and VAT code.
        If ConvertiInNumero(ImportoSpeseIncasso.Text) > 0 Then
            NumRiga = NumRiga + 1
            xmlwriter.WriteStartElement("DettaglioLinee")

            xmlwriter.WriteElementString("NumeroLinea", NumRiga)
            xmlwriter.WriteElementString("TipoCessionePrestazione", "AC")
            xmlwriter.WriteElementString("Descrizione", Trim(DescrizioneSpeseIncasso.Text))
            xmlwriter.WriteElementString("Quantita", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero("1"), DecimaliQta)))
            xmlwriter.WriteElementString("PrezzoUnitario", ConvertiInNumeroPerXML(FormatNumber(ImportoSpeseIncasso.Text, g_DecimaliValuta)))
            xmlwriter.WriteElementString("PrezzoTotale", ConvertiInNumeroPerXML(FormatNumber(ImportoSpeseIncasso.Text, g_DecimaliValuta)))
            xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(Trim(CodiceIvaSpeseIncasso.Text))), 2)))

            NaturaClasseCodiceIva = TrovaClasseCodiceIva(Trim(CodiceIvaSpeseIncasso.Text))
            If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
            End If

            xmlwriter.WriteEndElement()
        End If

        '********* DATI RIEPILOGO
        For I = 0 To GrigliaIvaDocumento.RowCount - 1
            ' One DatiRiepilogo is written per row of the VAT grid. Column 0 holds the code,
            ' column 1 the rate, column 2 the taxable amount and column 3 the tax.
            ConNatura = False
            xmlwriter.WriteStartElement("DatiRiepilogo")
            xmlwriter.WriteElementString("AliquotaIVA", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(GrigliaIvaDocumento.Rows(I).Cells(1).FormattedValue), 2)))

            NaturaClasseCodiceIva = TrovaClasseCodiceIva(GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue)
            If Not TrovaNaturaClasseIva(NaturaClasseCodiceIva) = "" Then
                xmlwriter.WriteElementString("Natura", TrovaNaturaClasseIva(NaturaClasseCodiceIva))
                ConNatura = True
            End If

            ' Expense amounts are added to the summary whose code equals their VAT code. Expenses
            ' of 5 and collection costs of 2, both on code 22, give SpeseAccessorie 7.00 on that
            ' row only.
            SpeseAccessorie = 0
            If ConvertiInNumero(ImportoSpese.Text) > 0 And IvaSpese.Text = GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue Then
                SpeseAccessorie = ConvertiInNumero(ImportoSpese.Text)
            End If

            If ConvertiInNumero(ImportoSpeseIncasso.Text) > 0 And CodiceIvaSpeseIncasso.Text = GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue Then
                SpeseAccessorie = SpeseAccessorie + ConvertiInNumero(ImportoSpeseIncasso.Text)
            End If

            If SpeseAccessorie > 0 Then
                xmlwriter.WriteElementString("SpeseAccessorie", ConvertiInNumeroPerXML(FormatNumber(SpeseAccessorie, g_DecimaliValuta)))
            End If

            xmlwriter.WriteElementString("ImponibileImporto", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(GrigliaIvaDocumento.Rows(I).Cells(2).FormattedValue), g_DecimaliValuta)))
            xmlwriter.WriteElementString("Imposta", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(GrigliaIvaDocumento.Rows(I).Cells(3).FormattedValue), g_DecimaliValuta)))
            ' EsigibilitaIVA is written only when the tax is positive. Split payment gives S, VAT
            ' on a cash basis (g_IvaPerCassa) gives D, and otherwise I.
            If ConvertiInNumero(GrigliaIvaDocumento.Rows(I).Cells(3).FormattedValue) > 0 Then
                If SplitPayment.Checked = True Then
                    ' Under split payment, S is skipped when the VAT class of the row's code is
                    ' "Reverse charge", leaving EsigibilitaIVA out.
                    If NaturaClasseCodiceIva <> "Reverse charge" Then
                        xmlwriter.WriteElementString("EsigibilitaIVA", "S")
                    End If
                Else
                    If g_IvaPerCassa = True Then
                        xmlwriter.WriteElementString("EsigibilitaIVA", "D")
                    Else
                        xmlwriter.WriteElementString("EsigibilitaIVA", "I")
                    End If
                End If
            End If
            ' A legal reference follows only summaries with a natura. It uses the customer's
            ' wording when that is non-empty and tied to this code, and the code's print wording
            ' otherwise. Either is cleaned and kept to 100 characters.
            If ConNatura = True Then
                If DicituraIvaAnagrafica.Text <> "" And CodiceIvaAnagrafica.Text = GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue Then
                    If Len(DicituraIvaAnagrafica.Text) > 100 Then
                        xmlwriter.WriteElementString("RiferimentoNormativo", Mid(PulisciStringaFeXml(DicituraIvaAnagrafica.Text), 1, 100))
                    Else
                        xmlwriter.WriteElementString("RiferimentoNormativo", PulisciStringaFeXml(DicituraIvaAnagrafica.Text))
                    End If
                Else
                    If Len(TrovaDicituraInStampaCodiceIva(GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue)) > 100 Then
                        xmlwriter.WriteElementString("RiferimentoNormativo", Mid(PulisciStringaFeXml(TrovaDicituraInStampaCodiceIva(GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue)), 1, 100))
                    Else
                        xmlwriter.WriteElementString("RiferimentoNormativo", PulisciStringaFeXml(TrovaDicituraInStampaCodiceIva(GrigliaIvaDocumento.Rows(I).Cells(0).FormattedValue)))
                    End If
                End If
            End If
            xmlwriter.WriteEndElement()
        Next

        ' Closes DatiBeniServizi before the optional payment and attachment blocks.
        xmlwriter.WriteEndElement()

        '*** Esportiamo il Pagamento solo quando è indicato un codice pagamento o le scadenze sono manuali
        If CodicePagamento.Text <> "" Or ScadenzeManuali.Checked = True Then

            ' Payment data needs a payment code or manual due dates. Without either, no
            ' DatiPagamento is written.
            xmlwriter.WriteStartElement("DatiPagamento")

            ' An IBAN is used only after its spaces are removed and it passes ValidateIBAN. An
            ' invalid IBAN becomes empty and is left out rather than written.
            If Not Trim(Iban.Text) = "" And CheckIban.ValidateIBAN(TogliSpaziDaIban(Trim(Iban.Text))) Then
                IbanFornitore = TogliSpaziDaIban(Trim(Iban.Text))
            Else
                IbanFornitore = ""
            End If

            If Not Trim(IbanBancaCliente.Text) = "" And CheckIban.ValidateIBAN(TogliSpaziDaIban(Trim(IbanBancaCliente.Text))) Then
                IbanCliente = TogliSpaziDaIban(Trim(IbanBancaCliente.Text))
            Else
                IbanCliente = ""
            End If

            ' The payment condition follows the count of due-date rows: one row gives TP02, more
            ' than one gives TP01, zero gives no element.
            If GrigliaScadenze.RowCount = 1 Then
                xmlwriter.WriteElementString("CondizioniPagamento", "TP02")
            End If
            If GrigliaScadenze.RowCount > 1 Then
                xmlwriter.WriteElementString("CondizioniPagamento", "TP01")
            End If
            ' With no due dates and a 100% discount, one zero-amount detail is written, using the
            ' document's payment code.
            If GrigliaScadenze.RowCount = 0 And AbilitaScontoNettoDaPagare.Checked And ConvertiInNumero(PercentualeScontoNettoDaPagare.Text) = 100 Then
                xmlwriter.WriteStartElement("DettaglioPagamento")
                ' Substring(0, 4) raises when the looked-up code is shorter than four characters,
                ' which sends control to L0.
                xmlwriter.WriteElementString("ModalitaPagamento", TrovaDatiPagamentoDaCodice(CodicePagamento.Text, "CodicePerFatturaPA").Substring(0, 4))
                xmlwriter.WriteElementString("ImportoPagamento", ConvertiInNumeroPerXML(FormatNumber(0, g_DecimaliValuta)))
                xmlwriter.WriteEndElement()
            Else
                ' Each due-date row with a payment code in column 2 becomes one
                ' DettaglioPagamento. Column 0 holds the date and column 1 the amount.
                For I = 0 To GrigliaScadenze.RowCount - 1
                    If Not GrigliaScadenze.Rows(I).Cells(2).FormattedValue = "" Then
                        xmlwriter.WriteStartElement("DettaglioPagamento")

                        ' ModalitaPagamento is the first four characters of the looked-up code and
                        ' is omitted when the lookup is empty.
                        If Not TrovaDatiPagamentoDaCodice(GrigliaScadenze.Rows(I).Cells(2).FormattedValue, "CodicePerFatturaPA") = "" Then
                            xmlwriter.WriteElementString("ModalitaPagamento", TrovaDatiPagamentoDaCodice(GrigliaScadenze.Rows(I).Cells(2).FormattedValue, "CodicePerFatturaPA").Substring(0, 4))
                        End If
                        ' The due date is written when there are several installments or when the
                        ' first installment falls after the document date. A single payment due on
                        ' the document date gets no DataScadenzaPagamento.
                        If GrigliaScadenze.RowCount > 1 Or DateValue(GrigliaScadenze.Rows(0).Cells(0).FormattedValue) > DateValue(DataDocumento.Text) Then
                            xmlwriter.WriteElementString("DataScadenzaPagamento", DateValue(GrigliaScadenze.Rows(I).Cells(0).FormattedValue).Year & "-" & Format(DateValue(GrigliaScadenze.Rows(I).Cells(0).FormattedValue).Month, "00") & "-" & Format(DateValue(GrigliaScadenze.Rows(I).Cells(0).FormattedValue).Day, "00"))
                        End If
                        xmlwriter.WriteElementString("ImportoPagamento", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(GrigliaScadenze.Rows(I).Cells(1).FormattedValue), g_DecimaliValuta)))

                        ' Bank transfers show the seller's bank, IBAN and BIC.
                        If TrovaTipoPagamento(GrigliaScadenze.Rows(I).Cells(2).FormattedValue) = "Bonifico" Then
                            If Not Trim(Banca.Text) = "" Then
                                xmlwriter.WriteElementString("IstitutoFinanziario", Trim(Banca.Text))
                            End If
                            If Not IbanFornitore = "" Then
                                xmlwriter.WriteElementString("IBAN", IbanFornitore)
                                ' ABI and CAB are cut by position from an Italian-layout IBAN:
                                ' characters 6 to 10 and 11 to 15. An IBAN carrying ABI 12345 and
                                ' CAB 67890 yields "12345" and "67890".
                                xmlwriter.WriteElementString("ABI", Mid(IbanFornitore, 6, 5))
                                xmlwriter.WriteElementString("CAB", Mid(IbanFornitore, 11, 5))
                            End If
                            If Not Trim(Bic.Text) = "" Then
                                xmlwriter.WriteElementString("BIC", Trim(Bic.Text))
                            End If
                        End If

                        ' Bank receipts (Riba) show the customer's bank details instead, with the
                        ' same ABI and CAB slicing.
                        If TrovaTipoPagamento(GrigliaScadenze.Rows(I).Cells(2).FormattedValue) = "Riba" Then
                            If Not Trim(DescrizioneBancaCliente.Text) = "" Then
                                xmlwriter.WriteElementString("IstitutoFinanziario", Trim(DescrizioneBancaCliente.Text))
                            End If
                            If Not IbanCliente = "" Then
                                xmlwriter.WriteElementString("IBAN", IbanCliente)
                                xmlwriter.WriteElementString("ABI", Mid(IbanCliente, 6, 5))
                                xmlwriter.WriteElementString("CAB", Mid(IbanCliente, 11, 5))
                            End If
                            If Not Trim(BicBancaCliente.Text) = "" Then
                                xmlwriter.WriteElementString("BIC", Trim(BicBancaCliente.Text))
                            End If
                        End If

                        xmlwriter.WriteEndElement()
                    End If
                Next
            End If

            xmlwriter.WriteEndElement()

        End If

        ' The attachment is written only if a file was chosen at the start. The file is read in
        ' full here, so it must still exist at this point.
        If Not PercorsoFileAllegato = "" Then
            xmlwriter.WriteStartElement("Allegati")
            ' The whole file is loaded into memory and Base64-encoded into one string before being
            ' written.
            Dim Allegato() As Byte = My.Computer.FileSystem.ReadAllBytes(PercorsoFileAllegato)
            Dim AllegatoBase64 As String = Convert.ToBase64String(Allegato)
            Dim EstensioneSenzaPunto As String = TogliPuntoDaEstensione(EstensioneFileAllegato)
            xmlwriter.WriteElementString("NomeAttachment", NomeFileAllegato)
            ' For ZIP or RAR files the extension also becomes AlgoritmoCompressione.
            ' FormatoAttachment is always the uppercased extension without its dot.
            If UCase(EstensioneSenzaPunto) = "ZIP" Or UCase(EstensioneSenzaPunto) = "RAR" Then
                xmlwriter.WriteElementString("AlgoritmoCompressione", UCase(EstensioneSenzaPunto))
            End If
            xmlwriter.WriteElementString("FormatoAttachment", UCase(EstensioneSenzaPunto))
            If Not DescrizioneAllegato = "" Then
                xmlwriter.WriteElementString("DescrizioneAttachment", DescrizioneAllegato)
            End If
            xmlwriter.WriteElementString("Attachment", AllegatoBase64)
            xmlwriter.WriteEndElement()
        End If

        ' Closes FatturaElettronicaBody.
        xmlwriter.WriteEndElement()

        ' Closes the root element.
        xmlwriter.WriteEndElement()

        ' Flush and Close write the remaining buffered output and release the file. The file is
        ' complete only after these calls.
        xmlwriter.Flush()
        xmlwriter.Close()
        Console.ReadLine()
        On Error GoTo 0
        Exit Sub
' The error handler reports the VB error number and description, then closes the form.
L0:
        MsgBox("Si è verificato un errore durante l'esportazione!" & Chr(13) & "Errore: " & Err.Number & " - " & Err.Description, 16)
        Close()
    End Sub


End Class
