' Builds a simplified electronic invoice XML file from the form's controls and the document's row
' grid, and can embed one user-chosen attachment as Base64. EsportaXMLSemplificato writes the file
' forward-only with an XmlTextWriter, so each WriteStartElement must be closed by its
' WriteEndElement in the same nesting order. It sets the shared ErroreCreazioneXML flag when the
' attachment is too large, which lets a caller tell a stopped export from a written one.
' ScriviErroreInTXT keeps a shared error log. The two preview handlers call EsportaXML instead,
' send the result to FunzioniGenerali.FileXMLToPDF with a layout name, and open the PDF that comes
' back.
Imports System.Data.OleDb
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Xml

Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the simplified invoice to PercorsoSalvataggioFileDaEsportare in this fixed order:
    ''' transmission data, seller, buyer, optional issuer, general data, one goods block per grid
    ''' row, then the optional attachment.
    ''' </summary>
    Public Sub EsportaXMLSemplificato(ByVal PercorsoSalvataggioFileDaEsportare As String)

        ' Any runtime error jumps to ErroreEsportazione, which shows the error number and
        ' description and closes the form, so no exception reaches the caller.
        On Error GoTo ErroreEsportazione

        Dim CodiceNatura As String
        Dim NaturaScritta As Boolean
        Dim NomeFileSorgenteAllegato As String
        Dim NomeAttachment As String
        Dim EstensioneAttachment As String
        Dim DescrizioneAllegato As String
        Dim PercorsoIniziale As String
        Dim AttachmentPresente As Boolean

        Dim SW As XmlTextWriter  ' dichiarazione del file in scrittura
        Dim TempoImposto As String

        Dim ImportoRiga As Double

        ' These stay empty unless a file is picked; the empty NomeFileSorgenteAllegato later
        ' decides that no Allegati block is written.
        NomeFileSorgenteAllegato = ""
        NomeAttachment = ""
        EstensioneAttachment = ""
        DescrizioneAllegato = ""

        ' Reset at the start so that a failure from an earlier export is not seen as a failure of
        ' this one.
        ErroreCreazioneXML = False

        AttachmentPresente = False

        '------------------------- Controllo se i decimali cambiano tra quantità e prezzi --------------------------

        Dim DecimaliPrezzo As Integer
        Dim DecimaliQta As Integer

        ' The last attachment folder is stored under a key made of the machine name and the
        ' current user, so each user on each PC gets their own starting folder.
        PercorsoIniziale = LeggiVarString("F_EsportazioneXML_PercorsoInizialeRicercaAllegato_" & My.Computer.Name & "_" & g_Utente)

        If AllegaFile.Checked = True Then
            OpenFileDialog1.Filter = "File |*.pdf;*.doc;*.docx;*.bmp;*.jpg;*.png;*.zip;*.rar|Tutti i file|*.*" & Chr(34)
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Title = "Seleziona file da allegare alla fattura ..."

            ' With no stored folder the dialog opens on the desktop.
            If PercorsoIniziale <> "" Then
                OpenFileDialog1.InitialDirectory = PercorsoIniziale

            Else

                OpenFileDialog1.InitialDirectory = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop)

            End If

            ' Only OK fills the attachment fields; on Cancel the export goes on without an
            ' attachment.
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

                NomeFileSorgenteAllegato = OpenFileDialog1.FileName
                NomeAttachment = OpenFileDialog1.SafeFileName
                EstensioneAttachment = System.IO.Path.GetExtension(OpenFileDialog1.SafeFileName)

                ' An empty description, for example from cancelling the InputBox, later causes
                ' DescrizioneAttachment to be left out.
                DescrizioneAllegato = Trim(InputBox("Inserire la descrizione dell'allegato:", "Descrizione Allegato"))

                ' Longer descriptions are cut to their first 100 characters; a 130-character text
                ' keeps characters 1 to 100.
                If Len(DescrizioneAllegato) > 100 Then
                    DescrizioneAllegato = Mid(DescrizioneAllegato, 1, 100)
                End If

                ' Saves the picked file's folder under the same key read above, so the next export
                ' starts there.
                ScriviVarString("F_EsportazioneXML_PercorsoInizialeRicercaAllegato_" & My.Computer.Name & "_" & g_Utente, System.IO.Path.GetDirectoryName(NomeFileSorgenteAllegato))

                ' Controllo dimensione file
                Dim MieInfoFiles As System.IO.FileInfo

                ' FileInfo supplies the byte length used by the size limits below.
                MieInfoFiles = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName)

                ' The limit depends on the first three characters of FormatoTrasmissione: "FPA…"
                ' allows up to 5000 KB, anything else 500 KB. An 800 KB file passes for FPA and is
                ' rejected otherwise.
                If Mid(FormatoTrasmissione.Text, 1, 3) = "FPA" Then
                    ' Verifico se la dimensione supera i 5MB ...
                    If ConvertiByteinKB(MieInfoFiles.Length) > 5000 Then

                        MsgBox("File troppo grande!" & vbNewLine & "Le dimensioni dell'allegato non possono superare i 5MB.", MsgBoxStyle.Exclamation)

                        ' The exit happens before the writer is created, so no XML file is written
                        ' and the flag tells the caller why.
                        ErroreCreazioneXML = True

                        Exit Sub

                    End If

                Else
                    ' Verifico se la dimensione supera i 500KB ...
                    If ConvertiByteinKB(MieInfoFiles.Length) > 500 Then

                        ' Same rejection path as above, for the lower limit of non-FPA formats.
                        MsgBox("File troppo grande!" & vbNewLine & "Le dimensioni dell'allegato non possono superare i 500KB.", MsgBoxStyle.Exclamation)

                        ErroreCreazioneXML = True

                        Exit Sub

                    End If


                End If


            Else

            End If


        End If




        ' Both decimal counts are floored at 2. A global value of 0 becomes 2, and a value of 4
        ' stays 4.
        If g_DecimaliQta < 2 Then
            DecimaliQta = 2
        Else
            DecimaliQta = g_DecimaliQta
        End If

        If g_DecimaliPrezzo < 2 Then
            DecimaliPrezzo = 2
        Else
            DecimaliPrezzo = g_DecimaliPrezzo
        End If

        '------------------ intestazione file XML -----------------------------

        SW = New XmlTextWriter(PercorsoSalvataggioFileDaEsportare, System.Text.Encoding.UTF8)

        ' Indented output only changes whitespace, not the content of the elements.
        SW.Formatting = Formatting.Indented
        SW.WriteStartDocument()
        ' The processing instruction must come right after the XML declaration and before the root
        ' element.
        SW.WriteProcessingInstruction("xml-stylesheet", "type='text/xsl' href='FSM_10.xsl'")

        ' inizio blocco FatturaElettronica
        SW.WriteStartElement("p:FatturaElettronicaSemplificata")

        ' The namespace declarations are written as plain attributes on the root, which carries
        ' the p prefix.
        SW.WriteAttributeString("xmlns:xs", "http://www.w3.org/2001/XMLSchema")
        SW.WriteAttributeString("xmlns:ds", "http://www.w3.org/2000/09/xmldsig#")
        SW.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        SW.WriteAttributeString("xmlns:p", "http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.0")
        ' The versione attribute reuses the same text that is later written as
        ' FormatoTrasmissione.
        SW.WriteAttributeString("versione", FormatoTrasmissione.Text)

        ' Inizio intestazione
        SW.WriteStartElement("FatturaElettronicaHeader")

        ' inizio blocco dati trasmissione
        SW.WriteStartElement("DatiTrasmissione")

        ' id trasmittente
        SW.WriteStartElement("IdTrasmittente")

        ' The transmitter country code is uppercased; the transmitter code is written exactly as
        ' typed.
        SW.WriteElementString("IdPaese", UCase(IDPaeseTrasmittente.Text))
        SW.WriteElementString("IdCodice", IDCodiceTrasmittente.Text)

        SW.WriteEndElement()

        ' progressivo file
        SW.WriteElementString("ProgressivoInvio", ProgressivoInvioTrasmissione.Text)

        ' formato trasmissione
        SW.WriteElementString("FormatoTrasmissione", FormatoTrasmissione.Text)

        ' codice destinatario
        SW.WriteElementString("CodiceDestinatario", UCase(CodiceDestinatarioTrasmissione.Text))

        ' PECDestinatario is written only when the production web-service flag is on and the
        ' address is non-blank and passes FormatoEmailCorretto; otherwise it is left out silently.
        If g_UtilizzaWebService2CSolProduzione = True Then

            If Trim(PECDestinatario.Text) <> "" Then

                If FormatoEmailCorretto(Trim(PECDestinatario.Text)) = True Then

                    ' PEC destinatario 
                    SW.WriteElementString("PECDestinatario", Trim(PulisciStringaDaCaratteriSpeciali(PECDestinatario.Text)))

                End If

            End If

        End If


        ' fine blocco dati trasmissione
        SW.WriteEndElement()

        ' The seller block takes its VAT identity from the form but its CodiceFiscale and
        ' Provincia from the global configuration values.
        SW.WriteStartElement("CedentePrestatore")

        SW.WriteStartElement("IdFiscaleIVA")

        SW.WriteElementString("IdPaese", UCase(Trim(IDPaeseCedente.Text)))
        SW.WriteElementString("IdCodice", Trim(IDCodiceCedente.Text))

        SW.WriteEndElement()

        ' For third-party or integration invoices the configured fiscal code is skipped. Otherwise
        ' an 11-character code must pass ControllaPIVA and a 16-character code must pass
        ' ControllaCF; any other length writes no CodiceFiscale.
        If FatturaContoTerzi.Checked = False And FatturaIntegrazione.Checked = False Then

            If g_CodiceFiscaleInseritoInConfigurazioni.Length = 11 Then
                If ControllaPIVA(g_CodiceFiscaleInseritoInConfigurazioni) = True Then
                    ' codice fiscale 11 numerico
                    SW.WriteElementString("CodiceFiscale", UCase(g_CodiceFiscaleInseritoInConfigurazioni))
                End If

            End If

            If g_CodiceFiscaleInseritoInConfigurazioni.Length = 16 Then
                If ControllaCF(g_CodiceFiscaleInseritoInConfigurazioni) = True Then
                    ' codice fiscale 16 alfanumerico
                    SW.WriteElementString("CodiceFiscale", UCase(g_CodiceFiscaleInseritoInConfigurazioni))
                End If
            End If

        End If

        ' A legal entity is written as Denominazione; otherwise Nome and Cognome are written as
        ' two separate elements.
        If PersonaGiuridica.Checked = True Then
            ' cedente persona giuridica
            SW.WriteElementString("Denominazione", Trim(PulisciStringaFeXml(DenominazioneCedente.Text)))

        Else
            ' cedente persona fisica
            SW.WriteElementString("Nome", Trim(PulisciStringaFeXml(NomeCedente.Text)))
            SW.WriteElementString("Cognome", Trim(PulisciStringaFeXml(CognomeCedente.Text)))

        End If

        ' inizio sede
        SW.WriteStartElement("Sede")

        ' The address is cleaned, trimmed and then passed through TogliPallino.
        SW.WriteElementString("Indirizzo", TogliPallino(Trim(PulisciStringaFeXml(IndirizzoCedente.Text))))
        SW.WriteElementString("CAP", Trim(CapCedente.Text))
        SW.WriteElementString("Comune", PulisciStringaFeXml(ComuneCedente.Text))

        ' Provincia follows the same third-party and integration rule as CodiceFiscale, and is
        ' written only when ControllaCorrettezzaProvincia accepts the configured value.
        If FatturaContoTerzi.Checked = False And FatturaIntegrazione.Checked = False Then
            If ControllaCorrettezzaProvincia(g_ProvinciaInseritaInConfigurazioni) = True Then
                SW.WriteElementString("Provincia", UCase(g_ProvinciaInseritaInConfigurazioni))
            Else
            End If
        Else
        End If

        SW.WriteElementString("Nazione", UCase(NazioneCedente.Text))

        SW.WriteEndElement()

        ' The StabileOrganizzazione block exists only when its address is non-blank; the other
        ' fields are written even when empty.
        If Trim(IndirizzoStabileOrganizzazione.Text) <> "" Then
            ' inizio stabile organizzazione
            SW.WriteStartElement("StabileOrganizzazione")

            SW.WriteElementString("Indirizzo", TogliPallino(Trim(PulisciStringaFeXml(IndirizzoStabileOrganizzazione.Text))))
            SW.WriteElementString("CAP", Trim(CapStabileOrganizzazione.Text))
            SW.WriteElementString("Comune", PulisciStringaFeXml(ComuneStabileOrganizzazione.Text))
            SW.WriteElementString("Nazione", UCase(NazioneStabileOrganizzazione.Text))

            SW.WriteEndElement()

        End If


        ' The REA block is triggered only by a non-empty Ufficio.
        If Ufficio.Text <> "" Then
            ' inizio iscrirto in REA
            SW.WriteStartElement("IscrizioneREA")

            SW.WriteElementString("Ufficio", UCase(Trim(Ufficio.Text)))
            SW.WriteElementString("NumeroREA", Trim(NumeroREA.Text))
            ' CapitaleSociale is written only when it is positive, rounded to g_DecimaliValuta
            ' decimals and converted to the XML number format.
            If ConvertiInNumero(CapitaleSociale.Text) > 0 Then
                SW.WriteElementString("CapitaleSociale", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(CapitaleSociale.Text), g_DecimaliValuta)))
            End If

            ' SocioUnico and StatoLiquidazione always get one of their two codes, taken from the
            ' checkboxes.
            If SocioUnico.Checked = True Then
                SW.WriteElementString("SocioUnico", "SU")
            Else
                SW.WriteElementString("SocioUnico", "SM")
            End If

            If InLiquidazione.Checked = True Then
                SW.WriteElementString("StatoLiquidazione", "LS")
            Else
                SW.WriteElementString("StatoLiquidazione", "LN")
            End If

            SW.WriteEndElement()

        End If

        ' Only the first four characters of the regime text are written, so the combo text must
        ' begin with the code.
        SW.WriteElementString("RegimeFiscale", Mid(RegimeFiscaleCedente.Text, 1, 4))


        ' fine cedente
        SW.WriteEndElement()

        ' inizio blocco cessionario/committente
        SW.WriteStartElement("CessionarioCommittente")

        ' inizio blocco identificativi fiscali
        SW.WriteStartElement("IdentificativiFiscali")

        ' The buyer's IdFiscaleIVA needs both country and VAT number to be non-blank.
        ' CodiceFiscale is checked on its own, so either one, both or neither may appear.
        If (Trim(Stato.Text) <> "") And (Trim(PartitaIva.Text) <> "") Then
            SW.WriteStartElement("IdFiscaleIVA")
            ' id paese
            SW.WriteElementString("IdPaese", UCase(Trim(Stato.Text)))
            ' id fiscale iva
            SW.WriteElementString("IdCodice", UCase(Trim(PartitaIva.Text)))
            SW.WriteEndElement()
        End If

        If Trim(CodiceFiscale.Text) <> "" Then
            ' codice fiscale
            SW.WriteElementString("CodiceFiscale", UCase(Trim(CodiceFiscale.Text)))

        End If

        ' fine blocco identificativi fiscali
        SW.WriteEndElement()

        ' fine blocco cessionario/committente
        SW.WriteEndElement()


        ' SoggettoEmittente with the value CC is added only for third-party invoices, after the
        ' buyer block and before the header is closed.
        If FatturaContoTerzi.Checked = True Then
            ' inizio blocco soggetto emittente
            SW.WriteStartElement("SoggettoEmittente")
            ' soggetto emittente
            SW.WriteString("CC")
            ' fine soggetto emittente
            SW.WriteEndElement()

        End If


        ' fine intestazione
        SW.WriteEndElement()


        '---------------- Corpo fattura ----------------------------------------------------


        ' inizio blocco body
        SW.WriteStartElement("FatturaElettronicaBody")


        '-------------------- Documento -----------------------------------------------

        ' inizio blocco dati generali
        SW.WriteStartElement("DatiGenerali")

        ' inizio blocco dati generali documento
        SW.WriteStartElement("DatiGeneraliDocumento")

        ' tipo documento
        SW.WriteElementString("TipoDocumento", Mid(TipoDocumentoFE.Text, 1, 4))

        ' divisa documento
        SW.WriteElementString("Divisa", "EUR") ' sempre fisso in EUR

        ' The date is parsed with DateValue, which follows the current culture, then written as
        ' year-month-day with two-digit month and day, so month 3 becomes "03".
        SW.WriteElementString("Data", DateValue(DataDocumento.Text).Year & "-" & Format(DateValue(DataDocumento.Text).Month, "00") & "-" & Format(DateValue(DataDocumento.Text).Day, "00"))

        ' numero documeno
        If SerieDocumento.Text <> "" Then
            ' The series is appended with no separator, so number "12" with series "/A" gives
            ' "12/A".
            SW.WriteElementString("Numero", Trim(NumeroDocumento.Text) & SerieDocumento.Text)
        Else
            SW.WriteElementString("Numero", Trim(NumeroDocumento.Text))
        End If

        ' bollo virtuale
        If ConvertiInNumero(ImportoBollo.Text) > 0 Then
            ' BolloVirtuale SI is written only when the stamp amount is greater than zero.
            SW.WriteElementString("BolloVirtuale", "SI")
        End If

        ' fine blocco dati generali documento
        SW.WriteEndElement()


        ' fine blocco dati generali
        SW.WriteEndElement()

        ' inizio blocco dati beni servizi
        For K As Integer = 0 To Righe.RowCount - 1

            ' inizio blocco dati beni servizi
            SW.WriteStartElement("DatiBeniServizi")

            ' Each grid row opens and closes its own DatiBeniServizi block outside the If below,
            ' so a row that fails the test still produces an empty block.
            TempoImposto = ""

            ' A row is written only when column 3 is positive, column 1 (the description) is
            ' non-blank and column 8 (the VAT code) is non-empty.
            If ConvertiInNumeroPerDB(Righe.Rows(K).Cells(3).FormattedValue) > 0 And Trim(Righe.Rows(K).Cells(1).FormattedValue) <> "" And Righe.Rows(K).Cells(8).FormattedValue <> "" Then

                TempoImposto = Righe.Rows(K).Cells(1).FormattedValue

                ' Cleaning happens before the length check, so the 1000-character limit applies to
                ' the cleaned text.
                TempoImposto = PulisciStringaFeXml(TempoImposto) ' RIMOZIONE CARATTERI SCONOSCIUTI

                ' Inicio descrizione
                If Len(TempoImposto) > 1000 Then
                    ' Descriptions are cut to their first 1000 characters.
                    SW.WriteElementString("Descrizione", TempoImposto.ToString.Substring(0, 1000))

                Else
                    SW.WriteElementString("Descrizione", TempoImposto)
                End If

                ' Fine descrizione

                ' Importo (imponibile senza iva se si è scelto ivaesclusa, al lordo iva se si è scelto iva inclusa)

                If IvaInclusa.Checked = False Then

                    ' With VAT-exclusive prices, the net amount in column 9 goes to AggiungiIva
                    ' together with the rate looked up for column 8's code, so Importo includes
                    ' VAT in both modes.
                    ImportoRiga = AggiungiIva(ConvertiInNumero(Righe.Rows(K).Cells(9).FormattedValue), ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(K).Cells(8).FormattedValue)))

                Else
                    ' Già al lordo, non faccio calcoli
                    ImportoRiga = ConvertiInNumero(Righe.Rows(K).Cells(9).FormattedValue)

                End If


                ' The amount is rounded to g_DecimaliValuta decimals and converted to the XML
                ' number form.
                SW.WriteElementString("Importo", ConvertiInNumeroPerXML(FormatNumber(ImportoRiga, g_DecimaliValuta)))

                ' inizio dati iva
                SW.WriteStartElement("DatiIVA")


                ' Imposta comes from column 16 of the row and is not computed here.
                SW.WriteElementString("Imposta", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(Righe.Rows(K).Cells(16).FormattedValue), g_DecimaliValuta)))

                ' Aliquota is always written with two decimals from the rate of the row's VAT
                ' code.
                SW.WriteElementString("Aliquota", ConvertiInNumeroPerXML(FormatNumber(ConvertiInNumero(TrovaValoreCodiceIva(Righe.Rows(K).Cells(8).FormattedValue)), 2)))

                ' fine blocco iva
                SW.WriteEndElement()

                ' Reset on every row so that a Natura from an earlier row does not trigger a
                ' RiferimentoNormativo here.
                NaturaScritta = False
                ' Controllo se devo scrivere la natura

                CodiceNatura = TrovaClasseCodiceIva(Righe.Rows(K).Cells(8).FormattedValue)

                ' The VAT code maps to a class, and the class maps to a Natura; a non-empty Natura
                ' is written and also requires a normative reference.
                If TrovaNaturaClasseIva(CodiceNatura) <> "" Then

                    SW.WriteElementString("Natura", TrovaNaturaClasseIva(CodiceNatura))
                    NaturaScritta = True

                End If

                ' Fine

                If NaturaScritta = True Then
                    ' Va scritta, controllo se c'è la dicitura specifica nell'anagrafica
                    If DicituraIvaAnagrafica.Text <> "" And CodiceIvaAnagrafica.Text = GrigliaIvaDocumento.Rows(K).Cells(0).FormattedValue Then '   ' Rif.Norm.

                        ' The custom wording from the customer record is used only when it is
                        ' non-empty and its VAT code equals column 0 of the VAT summary grid,
                        ' which is read at the same index K as the rows grid. Text longer than 100
                        ' characters is cut to its first 100.
                        If Len(DicituraIvaAnagrafica.Text) > 100 Then                              'sulla griglia iva del documento altrimenti PROBLEMA !!!!!
                            SW.WriteElementString("RiferimentoNormativo", Mid(PulisciStringaFeXml(DicituraIvaAnagrafica.Text), 1, 100))

                        Else
                            SW.WriteElementString("RiferimentoNormativo", PulisciStringaFeXml(DicituraIvaAnagrafica.Text))
                        End If


                    Else    ' Prendo quella base
                        ' Otherwise the print wording of that same summary-grid code is used,
                        ' cleaned and cut to 100 characters when it is longer.
                        If Len(TrovaDicituraInStampaCodiceIva(GrigliaIvaDocumento.Rows(K).Cells(0).FormattedValue)) > 100 Then                              'sulla griglia iva del documento altrimenti PROBLEMA !!!!!
                            SW.WriteElementString("RiferimentoNormativo", Mid(PulisciStringaFeXml(TrovaDicituraInStampaCodiceIva(GrigliaIvaDocumento.Rows(K).Cells(0).FormattedValue)), 1, 100))


                        Else
                            SW.WriteElementString("RiferimentoNormativo", PulisciStringaFeXml(TrovaDicituraInStampaCodiceIva(GrigliaIvaDocumento.Rows(K).Cells(0).FormattedValue)))

                        End If


                    End If


                Else
                    ' Vuoto, non va scritto
                End If

            End If

            ' fine blocco dati beni servizi
            SW.WriteEndElement()

        Next

        ' Allegati

        If NomeFileSorgenteAllegato <> "" Then
            ' inizio blocco allegati
            SW.WriteStartElement("Allegati")

            ' The whole file is read into memory. Base64 output is 4 characters for every 3 bytes,
            ' rounded up, so a 3000-byte file becomes 4000 characters.
            Dim byteFile As [Byte]() = My.Computer.FileSystem.ReadAllBytes(NomeFileSorgenteAllegato)
            Dim stringaFile As String

            ' Converto in Base64 il file in byte da allegare
            stringaFile = Convert.ToBase64String(byteFile)

            ' Tolgo il punto all'estensione del file ...
            Dim EstensioneAllegato As String = TogliPuntoDaEstensione(EstensioneAttachment)


            ' NomeAttachment is the file name only, without its folder.
            SW.WriteElementString("NomeAttachment", NomeAttachment)

            ' Scrivo l'Algoritmo di compressione solo se il file è compresso ...
            If UCase(EstensioneAllegato) = "ZIP" Or UCase(EstensioneAllegato) = "RAR" Then

                ' AlgoritmoCompressione is written only for zip and rar, and the comparison
                ' ignores case, so ".Zip" gives "ZIP".
                SW.WriteElementString("AlgoritmoCompressione", UCase(EstensioneAllegato))

            End If

            ' FormatoAttachment is always the extension without its dot, in upper case.
            SW.WriteElementString("FormatoAttachment", UCase(EstensioneAllegato))

            If DescrizioneAllegato <> "" Then
                ' DescrizioneAttachment is left out when the description is empty.
                SW.WriteElementString("DescrizioneAttachment", DescrizioneAllegato)

            End If

            ' The Base64 text goes last, after all the metadata elements.
            SW.WriteElementString("Attachment", stringaFile)

            SW.WriteEndElement()

        End If


        ' Fine blocco allegati

        ' fine body
        SW.WriteEndElement()

        ' fine documento
        SW.WriteEndElement()


        ' Flushing and closing complete the file; by this point every opened element has been
        ' closed by the calls above.
        SW.Flush()
        SW.Close()

        Console.ReadLine()

        ' Turns off the error handler before the normal exit, so that the Exit Sub below skips the
        ' handler label.
        On Error GoTo 0

        Exit Sub


ErroreEsportazione:
        ' Reports the VB error number and description, then closes the whole form.
        MsgBox("Si è verificato un errore durante l'esportazione!" & Chr(13) & "Errore: " & Err().Number & " - " & Err().Description, MsgBoxStyle.Critical)
        Me.Close()

    End Sub

    ''' <summary>
    ''' Adds an invoice description and its error text to the start of the shared "Errori FE.txt"
    ''' log. The file is created empty if it is missing and is read and rewritten in full each time,
    ''' so entries appear newest first, separated by a blank line.
    ''' </summary>
    Public Sub ScriviErroreInTXT(ByVal DescrizioneFattura As String, ByVal TestoErrore As String)

        Dim ContenutoPrecedente As String
        Dim NuovoContenuto As String
        Dim PercorsoFile As String

        PercorsoFile = g_CartellaCondivisaFileTemporanei & "\" & "Errori FE.txt"

        If File.Exists(PercorsoFile) = False Then
            File.WriteAllText(PercorsoFile, "")
        End If

        ContenutoPrecedente = File.ReadAllText(PercorsoFile)

        NuovoContenuto = DescrizioneFattura & vbNewLine & TestoErrore & vbNewLine & vbNewLine & ContenutoPrecedente
        File.WriteAllText(PercorsoFile, NuovoContenuto)

    End Sub

    ''' <summary>
    ''' Choosing DDT disables the job, CUP and CIG fields; any other reference type enables them
    ''' again.
    ''' </summary>
    Private Sub TipoRiferimentiDocumenti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TipoRiferimentiDocumenti.SelectedIndexChanged

        Select Case TipoRiferimentiDocumenti.Text

            Case "DDT"
                CodiceCommessaRiferimentiDocumenti.Enabled = False
                CodiceCUPRiferimentiDocumenti.Enabled = False
                CodiceCIGRiferimentiDocumenti.Enabled = False

            Case Else
                CodiceCommessaRiferimentiDocumenti.Enabled = True
                CodiceCUPRiferimentiDocumenti.Enabled = True
                CodiceCIGRiferimentiDocumenti.Enabled = True

        End Select

    End Sub

    ''' <summary>
    ''' Builds a full-layout PDF preview: it exports the full XML to a temporary file, gets the PDF
    ''' back as Base64 and opens it.
    ''' </summary>
    Private Sub AnteprimaCompleta_Click(sender As Object, e As EventArgs) Handles AnteprimaCompleta.Click

        Dim Risultato As String
        Dim NomeFile As String
        Dim PercorsoFileXML As String

        ' The timestamp goes down to the second, so two previews made in the same second share the
        ' same file name.
        NomeFile = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"
        PercorsoFileXML = g_CartellaCondivisaFileTemporanei & "\" & NomeFile

        Cursor = Cursors.WaitCursor

        ' Uses EsportaXML, not the simplified writer above.
        Call EsportaXML(PercorsoFileXML)

        ' Lets the form handle pending window messages before the file is checked.
        Application.DoEvents()

        ' If no XML file was produced, nothing is shown and only the cursor is restored.
        If File.Exists(PercorsoFileXML) = True Then

            ' The layout name "originale" selects the full rendering.
            Risultato = FunzioniGenerali.FileXMLToPDF(ConvertiFileInBase64(PercorsoFileXML), "originale", NomeFile)

            ' AndAlso checks for an empty result before Substring runs; a result starting with
            ' "errore" counts as a failure.
            If Risultato <> "" AndAlso Risultato.Substring(0, 6) <> "errore" Then

                Dim plain As Byte()

                ' The service returns the PDF as Base64, and decoding it gives the raw bytes to
                ' save.
                plain = System.Convert.FromBase64String(Risultato)

                ' Elimino dalla cartella PDF tutti i file presenti
                Dim TxtFiles As String() = System.IO.Directory.GetFiles(g_CartellaCondivisaFileXMLToPDF, "*.*", SearchOption.TopDirectoryOnly)
                ' Every top-level file in the PDF folder is deleted first, so the folder holds
                ' only the newest preview.
                For Each FileDaCancellare As String In TxtFiles
                    File.Delete(FileDaCancellare)
                Next

                ' Scrivo il file PDF in una cartella locale accessibile in lettura da chrome
                Dim PDFScritto As New System.IO.FileStream(g_CartellaCondivisaFileXMLToPDF & "\" & NomeFile & ".pdf", System.IO.FileMode.Create)
                ' FileMode.Create overwrites any file of the same name, and the whole buffer is
                ' written before closing.
                PDFScritto.Write(plain, 0, plain.Length)
                PDFScritto.Close()

                ' Se è installato chrome uso quello, altrimenti il programma predefinito
                If ChromeInstallato() <> "" Then

                    ' When ChromeInstallato returns a non-empty path, that program is launched
                    ' with the PDF path as its argument; otherwise the shell opens the PDF with
                    ' the default program.
                    Process.Start(ChromeInstallato(), g_CartellaCondivisaFileXMLToPDF & "\" & NomeFile & ".pdf")

                Else

                    Process.Start(g_CartellaCondivisaFileXMLToPDF & "\" & NomeFile & ".pdf")

                End If

            Else

                ' Reached when the conversion returned nothing or an error string.
                MsgBox("Errore apertura file!", MsgBoxStyle.Critical)

            End If

        End If

        ' Restores the normal cursor in every path that reaches the end of the method.
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Same steps as AnteprimaCompleta_Click, except that the layout name "compatta" asks for the
    ''' compact rendering.
    ''' </summary>
    Private Sub AnteprimaCompatta_Click(sender As Object, e As EventArgs) Handles AnteprimaCompatta.Click

        Dim Risultato As String
        Dim NomeFile As String
        Dim PercorsoFileXML As String

        NomeFile = "XMLTemp-" & Format(Now, "ddMMyyyyHHmmss") & ".xml"
        PercorsoFileXML = g_CartellaCondivisaFileTemporanei & "\" & NomeFile

        Cursor = Cursors.WaitCursor

        ' Exports the full XML to the timestamped temporary path, the same way as the full
        ' preview.
        Call EsportaXML(PercorsoFileXML)

        Application.DoEvents()

        If File.Exists(PercorsoFileXML) = True Then

            Risultato = FunzioniGenerali.FileXMLToPDF(ConvertiFileInBase64(PercorsoFileXML), "compatta", NomeFile)

            ' Same success test as the full preview: the result must be non-empty and must not
            ' start with "errore".
            If Risultato <> "" AndAlso Risultato.Substring(0, 6) <> "errore" Then

                Dim plain As Byte()

                plain = System.Convert.FromBase64String(Risultato)

                ' Elimino dalla cartella PDF tutti i file presenti
                Dim TxtFiles As String() = System.IO.Directory.GetFiles(g_CartellaCondivisaFileXMLToPDF, "*.*", SearchOption.TopDirectoryOnly)
                ' The PDF folder is cleared here too, so the two previews overwrite each other's
                ' output.
                For Each FileDaCancellare As String In TxtFiles
                    File.Delete(FileDaCancellare)
                Next

                ' Scrivo il file PDF in una cartella locale accessibile in lettura da chrome
                Dim PDFScritto As New System.IO.FileStream(g_CartellaCondivisaFileXMLToPDF & "\" & NomeFile & ".pdf", System.IO.FileMode.Create)
                PDFScritto.Write(plain, 0, plain.Length)
                PDFScritto.Close()

                ' Se è installato chrome uso quello, altrimenti il programma predefinito
                If ChromeInstallato() <> "" Then

                    ' Same choice as the full preview: the program from ChromeInstallato when
                    ' there is one, otherwise the default program.
                    Process.Start(ChromeInstallato(), g_CartellaCondivisaFileXMLToPDF & "\" & NomeFile & ".pdf")

                Else

                    Process.Start(g_CartellaCondivisaFileXMLToPDF & "\" & NomeFile & ".pdf")

                End If

            Else

                MsgBox("Errore apertura file!", MsgBoxStyle.Critical)

            End If

        End If


        ' Restores the cursor after the preview is opened or the error message is shown.
        Cursor = Cursors.Default

    End Sub

End Class
