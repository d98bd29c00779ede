' Sends one invoice file to the electronic invoicing hub through the LanvaNix_Hub1 web service. It
' picks the hub URL and checks the customer credentials, then asks the hub for a zip name. It zips
' the file under that name, uploads the zip and asks the hub to send it. If that works, it may
' email courtesy copies and records the progressive number. Each failure stops the routine and
' either shows a message box (single "Invio" click) or writes to the error text file (batch
' "Invia"), and InvioFEAvvenutoConSuccesso reports the outcome to callers.
Imports System.IO
Imports ActiveReports
Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

#Region "FUNZIONI PER AUTENTIFICARSI AL WEB SERVICE PER L'INVIO DELLE FATTURE LANVANIX"

    Public Sub InviaFatturaAlloSdi(ByVal PercorsoFileTMP As String)
        ' Reused for three results in turn: the credential check code, the upload reply and the
        ' joined failure messages.
        Dim sServizioInizializzato As String
        Dim sNomeFile As String
        Dim aStringheParzialiAllegato() As String
        Dim emailToSendInfo As New com.welretec.Email
        Dim infoToSend As New com.welretec.Info
        Dim fiZipFattura As FileInfo
        Dim aFattura() As Byte
        Dim invoiceToSend As New com.welretec.SendInvoice
        Dim SdIResponse As New com.welretec.SendInvoiceResponse
        Dim sDestinatario As String
        Dim sIdDestinatario As String
        Dim sStringaEmail As String

        Dim strCodiceFiscale As String
        Dim strRagioneSoc As String
        Dim strPartitaIva As String

        ' Any runtime error from here on, including failures in web service calls, file copies or
        ' zipping, jumps to ErrHandler instead of propagating.
        On Error GoTo ErrHandler
        ' Reset first, so every early Exit Sub and the error handler leave the flag False; it
        ' becomes True only after the hub accepts the invoice.
        InvioFEAvvenutoConSuccesso = False

        ScriviVarString("RegistrazioneServizioFEEffettuato", "si")

        If g_UtilizzaWebService2CSolProduzione = False Then
            ' When the production flag is off, the global credentials are overwritten with fixed
            ' values before any hub call uses them.
            g_CodiceClientezalvoVo = "<TEST_CUSTOMER_CODE>"
            g_PasswordCifratazalvoVo = "<TEST_PASSWORD_HASH>"
        End If
        ' The test URL is used only when both conditions hold: the path comparison is
        ' case-insensitive and the production flag is off; otherwise the production URL is used
        ' even with the flag off.
        If LCase(Application.StartupPath) = LCase("F:\SVILUPPO\BelneNix\Progetto\bin\Debug") And g_UtilizzaWebService2CSolProduzione = False Then 'solo per prove tecniche di sollerix
            LanvaNix_Hub1.Url = My.Settings.UrlHubFETest 'Sito di test/test
        Else
            LanvaNix_Hub1.Url = My.Settings.UrlHubFE 'Sito di produzione
        End If
        ''---------------------------------------------------------------------------------------
        ''VERIFICO SE IL WEB SERVICE SI SIA INIZIALIZZATO, SE SI PROSEGUO ALTRIMENTI STOP MSG E FUNZIONE
        If TipoDiPulsanteCliccato = "Invio" Then
            ' The credential check runs only for the single-send button; any reply other than "0"
            ' is an error text, so the globals are cleared and the routine stops.
            sServizioInizializzato = LanvaNix_Hub1.CheckClienteFatturaPA(Trim(g_CodiceClientezalvoVo), System.Text.Encoding.ASCII.GetBytes(Trim(g_PasswordCifratazalvoVo)))
            If sServizioInizializzato <> "0" Then
                g_CodiceClientezalvoVo = ""
                g_PasswordCifratazalvoVo = ""
                MsgBox(sServizioInizializzato, MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        'CODICEClIENTE LANVANIX
        Autentificazione.CustomerCode = g_CodiceClientezalvoVo
        'PASSWORD CODIFICATA
        Autentificazione.Password = System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo)
        'INDIVIDUAZIONE DEL NOME DEL FILE ZIP CHE SARA GENERATO E CHE CONTERRA IL DOCUMENTO
        sNomeFile = LanvaNix_Hub1.GetNomeFileZipFatturaPA(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo))
        ' A valid reply ends in ".zip"; anything else is treated as an error message. A reply
        ' shorter than four characters makes Mid raise an error, which ErrHandler catches.
        If Mid(sNomeFile, Len(sNomeFile) - 3, 4) <> ".zip" Then
            If TipoDiPulsanteCliccato = "Invio" Then
                MsgBox(sNomeFile, MsgBoxStyle.Critical)
            End If
            If g_InviaEsportaFattura = "Invia" Then
                ScriviErroreInTXT(g_DescrizionwFatturaDaEsportareInviare, "Errore creazione zip: " & sNomeFile)
            End If
            Exit Sub
        End If
        ' Only the Name of this FileInfo is used, to keep the original file name inside the zip
        ' folder.
        fiZipFattura = New FileInfo(PercorsoFileTMP)

        'ZIPPO LE FATTURE
        If System.IO.Directory.Exists(g_PercorsoCartellaZip) = False Then
            System.IO.Directory.CreateDirectory(g_PercorsoCartellaZip)
        End If
        ' The folder is emptied before copying so the archive built from it holds only this
        ' invoice; File.Copy does not overwrite, so a leftover file of the same name would raise
        ' an error.
        CancellaContenutoCartella(g_PercorsoCartellaZip)
        System.IO.File.Copy(PercorsoFileTMP, g_PercorsoCartellaZip & fiZipFattura.Name)

        ' Both branches compress the whole zip folder into a file beside the temporary file, named
        ' with the name the hub returned; the setting text only chooses the compressor.
        If g_MetodoDiCompressioneFile = "Zip - DLL" Then
            ASZip(g_PercorsoCartellaZip, Path.GetDirectoryName(PercorsoFileTMP) & "\" & sNomeFile)
        Else
            Zip(g_PercorsoCartellaZip, Path.GetDirectoryName(PercorsoFileTMP) & "\" & sNomeFile)
        End If

        'LEGGO IL FILE ZIP DELLA FATTURA/INVIO E CREO UN ARRAY DA PASSARE SUCCESSIVAMENTE AL WEBSERVICE
        aFattura = My.Computer.FileSystem.ReadAllBytes(Path.GetDirectoryName(PercorsoFileTMP) & "\" & sNomeFile)


        'Carico il file sul portale
        sServizioInizializzato = LanvaNix_Hub1.UploadFileFatturaPA(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo), sNomeFile, aFattura, 0)

        'Verifico che l'upload abbia funzionato, poiché in caso di errore viene restituito un messaggio e non il nome del file
        If Mid(sServizioInizializzato, Len(sServizioInizializzato) - Len(sNomeFile) + 1, Len(sNomeFile)) <> sNomeFile Then 'qualsiasi cosa diversa dal nome file vuol dire errore
            If TipoDiPulsanteCliccato = "Invio" Then
                MsgBox(sServizioInizializzato, MsgBoxStyle.Critical)
            End If
            If g_InviaEsportaFattura = "Invia" Then
                ScriviErroreInTXT(g_DescrizionwFatturaDaEsportareInviare, sServizioInizializzato)
            End If
            Exit Sub
        End If


        ' The hub is told not to send its own email; courtesy copies are sent separately below.
        emailToSendInfo.Send = False
        'Impostiamo le informazioni per il tracciato
        infoToSend.IdUser = g_IdentificativoAziendaleFatturaElettronica
        infoToSend.FiscalCode = g_PartitaIvaInseritaInConfigurazioni
        infoToSend.Application = "BelneNix"
        'Impostiamo i dati dell'oggetto che invieremo al webservice
        invoiceToSend.Filename = sNomeFile
        invoiceToSend.ToSign = True
        invoiceToSend.paramEmail = emailToSendInfo
        invoiceToSend.paramInfo = infoToSend
        'Invio della fattura tramite il webservice
        SdIResponse = LanvaNix_Hub1.SendElectronicInvoice(Autentificazione, invoiceToSend)
        'Recupero delle informazioni restituite dal webservice
        If SdIResponse.ResultCode = com.welretec.ResultCode.Failure Then
            ' ResultMessage is joined with " - " into one text for the message box or the log.
            sServizioInizializzato = String.Join(" - ", SdIResponse.ResultMessage)
            If TipoDiPulsanteCliccato = "Invio" Then
                MsgBox("Attenzione problemi nell'invio del documento: " & Chr(13) & Chr(10) & sServizioInizializzato, MsgBoxStyle.Critical)
            End If
            If g_InviaEsportaFattura = "Invia" Then
                ScriviErroreInTXT(g_DescrizionwFatturaDaEsportareInviare, sServizioInizializzato)
            End If
            Exit Sub
        End If
        Dim iCont As Integer
        'inviare email di cortesia
        If InviaEmailPerVisione.Checked = True And EmailPresaVisione.Text <> "" Then
            ' Built as, e.g., "Fattura N° 12A del 01/02/..." and passed as the subject text of
            ' each courtesy email.
            sStringaEmail = TipoDocumento.Text & " N° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text
            If (PersonaGiuridica.Checked = True) Then
                sDestinatario = DenominazioneCedente.Text
                sIdDestinatario = IDCodiceCedente.Text
            Else
                sDestinatario = CognomeCedente.Text & " " & NomeCedente.Text
                sIdDestinatario = IDCodiceCedente.Text
            End If

            ' For company or public administration customers the business name is used; otherwise
            ' surname and name are joined.
            If AziendaPrivata.Checked = True Or PubblicaAmministrazione.Checked = True Then
                strRagioneSoc = RagioneSociale.Text
                strPartitaIva = PartitaIva.Text
                strCodiceFiscale = CodiceFiscale.Text
            Else
                strRagioneSoc = Cognome.Text & " " & Nome.Text
                strPartitaIva = PartitaIva.Text
                strCodiceFiscale = CodiceFiscale.Text
            End If

            ' The limit of 6 means at most six pieces; any further addresses stay joined, commas
            ' included, in the sixth piece.
            Dim arrElencoEmail() As String = Split(EmailPresaVisione.Text, ",", 6)
            If arrElencoEmail.Length > 0 Then
                For iCont = 0 To arrElencoEmail.Length - 1
                    If FormatoEmailCorretto(Trim(arrElencoEmail(iCont))) = True Then
                        ' The SdI identifier returned by the hub is passed to each courtesy email,
                        ' and each address that fails FormatoEmailCorretto is skipped without
                        ' notice.
                        InviaFatturaDiCortesiaTramiteEmail(SdIResponse.IdSdi.ToString, g_RagioneSocialeInseritaInConfigurazioni, g_PartitaIvaInseritaInConfigurazioni, strRagioneSoc, strPartitaIva, strCodiceFiscale, Trim(arrElencoEmail(iCont)), sStringaEmail, "BelneNix")
                        ' Lets the form repaint between emails during a long loop.
                        Application.DoEvents()
                    End If
                Next
            End If
        End If
        InvioFEAvvenutoConSuccesso = True


        ' The progressive number is recorded for both single and batch sends.
        If TipoDiPulsanteCliccato = "Invio" Or g_InviaEsportaFattura = "Invia" Then

            If InvioFEAvvenutoConSuccesso = False Then    'Progressivo invio/trasmissione
                InserisciModificaCancellaProgressivo("Modifica", Trim(ProgressivoInvioTrasmissione.Text), g_IndiceFatturaDaEsportareInviare, ProgressivoPrecedente, TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text)
            Else
                InserisciModificaCancellaProgressivo("InserisciProgressivoInviato", Trim(ProgressivoInvioTrasmissione.Text), g_IndiceFatturaDaEsportareInviare, "", "")
            End If
        End If

        On Error GoTo 0
        Exit Sub
' As in the branches above: on the "Invio" path the error is shown in a message box, in the
' multiple send it is logged to the text file.
ErrHandler:
        ' Unlike the inline branches, the log is written here for any non-"Invio" call, without
        ' checking g_InviaEsportaFattura.
        If TipoDiPulsanteCliccato = "Invio" Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        Else
            ScriviErroreInTXT(g_DescrizionwFatturaDaEsportareInviare, Err.Description)
        End If
    End Sub

#End Region

End Class
