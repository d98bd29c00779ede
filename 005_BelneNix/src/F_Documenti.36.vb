' Renders the open document as a report, exports it to a PDF in the shared temporary folder, and
' passes the file, recipient, subject and body to whichever mail client is configured. The report
' class is picked from the incoming-document flag and the print format. Each client branch then
' takes the values computed earlier in the same handler. Two percent-encoding helpers build the
' body strings, and a quoting helper builds the command lines. The rest of the code opens the
' print-options and information dialogs and rearranges the rows grid when the warehouse column is
' toggled.
Imports MySql.Data.MySqlClient
Imports System.Threading

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    Private Sub InviaEmail_Click(sender As Object, e As EventArgs) Handles InviaEmail.Click
        ' Errors jump to Errore, which restores the cursor and resumes at the next statement. A
        ' failing step therefore does not stop the send: the handler carries on with the following
        ' steps.
        On Error GoTo Errore
        ' The preview is unchecked and pending window messages are processed before any report is
        ' built.
        VisualizzaAnteprima.Checked = False

        Application.DoEvents()

        ' An empty client setting stops everything before the save prompt, so nothing is saved or
        ' exported.
        If g_ClientDiPostaPredefinito = "" Then
            MsgBox("Attenzione, non è stato selezionato alcun client di posta." & vbCr & "Per impostare il client di posta da utilizzare andare in:" & vbCr & """File"" -> ""Configurazioni"" -> ""Parametri""", vbExclamation)
            Exit Sub
        End If

        ' VerificaModificato gets the first chance to resolve the pending changes and can abort
        ' the send. If the document is still marked modified afterwards, the user must accept a
        ' save or cancel.
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If
        If Modificato = True Then
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", vbQuestion + vbCritical + vbOKCancel) = vbCancel Then
                Exit Sub
            End If
            ' The flag is raised only around the save call and is reset straight after, so other
            ' saves still show their confirmation.
            NoMSGConfermaOperazione = True
            SalvaDocumento_Click("", AcceptButton)
            NoMSGConfermaOperazione = False
        End If

        ' The company name is written back into the shared g_TestoEmail. Both encoded bodies below
        ' and the Thunderbird body read this replaced text.
        g_TestoEmail = g_TestoEmail.Replace("%RagioneSociale%", RagioneSociale.Text)

        'verifica di stampare condizioni di vendita
        g_NomeCondizioniDaAllegare = LeggiVarString("F_OpzioniStampaDocumento_CondizioniDaAllegare_" & CodiceDocumento.Text)

        Dim NomeFile As String
        Dim EmailTO As String
        Dim Doc As BelneNix.StampaDocumento
        Dim StampaDoc As BelneNix.StampaCondizioniAllegate
        Dim Doc1 As BelneNix.StampaDocumento
        Dim BodyTMP As String
        Dim Oggetto As String
        Dim CorpoEmail As String
        Dim i As Integer
        Dim Doc5Double As BelneNix.StampaDocumentoA5Doppio
        Dim Doc5 As BelneNix.StampaDocumentoA5Singolo

        ' The date text is cut at positions 1-2, 4-5 and 7-10, so a dd/mm/yyyy value becomes
        ' dd-mm-yyyy and no slash reaches the file name. For example, type "Fattura" with number
        ' 12 gives "Fattura N° 12 del dd-mm-yyyy.pdf". When the number is excluded, only type and
        ' date remain.
        If NumeroEsclusoDalNomeFile() Then
            NomeFile = TipoDocumento.Text & " del " & Mid(DataDocumento.Text, 1, 2) & "-" & Mid(DataDocumento.Text, 4, 2) & "-" & Mid(DataDocumento.Text, 7, 4) & ".pdf"
        Else
            NomeFile = TipoDocumento.Text & " N° " & NumeroDocumento.Text & " del " & Mid(DataDocumento.Text, 1, 2) & "-" & Mid(DataDocumento.Text, 4, 2) & "-" & Mid(DataDocumento.Text, 7, 4) & ".pdf"
        End If

        'prepara il corpo della mail
        BodyTMP = EliminaSpazi(SostituisciLettereAccentate(g_TestoEmail))
        ' BodyTMP percent-encodes every character for the Outlook /m argument. CorpoEmail keeps
        ' the text readable and only turns line breaks into %0D, so it fits on a single INI line.
        CorpoEmail = EliminaInvio(SostituisciLettereAccentate(g_TestoEmail))

        ' Unlike the file name, the subject also appends the series right after the number and
        ' keeps the date text as typed.
        If NumeroEsclusoDalNomeFile() Then
            Oggetto = EliminaSpazi(TipoDocumento.Text & " del " & DataDocumento.Text)
        Else
            Oggetto = EliminaSpazi(TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text)
        End If

        ' The wait cursor stays on through report generation and PDF export. It is reset before
        ' any client is launched.
        Cursor = Cursors.WaitCursor 'Cursore di attesa
        ' Documents received from third parties ignore the print format and always use the
        ' incoming-document report.
        If DaTerzi.Checked = True Then
            ' Incoming documents print with their own layout, as in the preview and the direct print.
            g_ReportStampa = "StampaDocumentoInEntrata"
            Dim DocInEntrata As New StampaDocumentoInEntrata
            DocInEntrata.Run()
            Viewer1.Document = DocInEntrata.Document
        Else
            ' The three cases match the format text exactly. Any other text leaves Viewer1 holding
            ' whatever document it already had, and that document is what gets exported.
            Select Case FormatoStampa.Text
                Case "A4 - Completo"
                    'stampa tipo A4
                    '################################## - Creazione Report - ##################################
                    '1 ricevi la modalità se stampare con loghi o meno
                    If ModelloX.Checked = False Then
                        g_ReportStampa = "StampaDocumento"
                    Else
                        g_ReportStampa = "StampaSemplificato"
                    End If
                    ' When sale conditions must be attached, their report is run separately. Each
                    ' of its pages is then appended after the document's pages, so a single PDF
                    ' carries both.
                    If g_NomeCondizioniDaAllegare <> "" Then
                        Doc = New BelneNix.StampaDocumento
                        Doc.Run()
                        '2 - crea file temporaneo condizioni di vendita
                        StampaDoc = New BelneNix.StampaCondizioniAllegate
                        StampaDoc.Run()
                        ' Pages are copied in index order, from 0 to Count - 1, which keeps the
                        ' conditions in their own page order after the document.
                        For i = 0 To StampaDoc.Document.Pages.Count - 1
                            Doc.Document.Pages.Add(StampaDoc.Document.Pages(i))
                        Next
                        Viewer1.Document = Doc.Document

                    Else
                        '################################## - Creazione Stampa Se non deve allegare condizioni documento
                        Doc1 = New BelneNix.StampaDocumento
                        Doc1.Run()
                        Viewer1.Document = Doc1.Document


                    End If
                ' Both A5 layouts skip the attached conditions, even when a conditions name is
                ' configured.
                Case "A5 - Semplificato doppio"
                    g_ReportStampa = "StampaDocumentoA5Doppio"
                    Doc5Double = New BelneNix.StampaDocumentoA5Doppio
                    Doc5Double.Run()
                    Viewer1.Document = Doc5Double.Document
                Case "A5 - Semplificato"
                    g_ReportStampa = "StampaDocumentoA5Singolo"
                    Doc5 = New BelneNix.StampaDocumentoA5Singolo
                    Doc5.Run()
                    Viewer1.Document = Doc5.Document
            End Select
        End If

        '########################### - Esportazione su PDF - #######################################   
        PdfExport1.Export(Viewer1.Document, g_CartellaCondivisaFileTemporanei & "\" & NomeFile)
        'Verifica email anagrafica
        EmailTO = TrovaEmailAnagrafica(CodiceAnagrafica.Text)

        ' The cursor is reset here rather than in each client branch, so the launching code and
        ' the message boxes run with the normal cursor.
        Cursor = Cursors.Default 'Cursore normale

        'verifica di che client di posta si deve utilizzare
        '#################################### - Outlook Express - ###########################################
        If g_ClientDiPostaPredefinito = "Outlook 2003 / Windows Live Mail / Outlook Express" Then
            ' A leftover Email.ini under the user's application data folder is deleted. The values
            ' below go to the Email.ini in the shared folder.
            If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Email.ini") = True Then IO.File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\BelneNix\Email.ini")
            '################################## - Passaggio Parametri - ##################################
            '############ - Memorizzazione indirizzo E-Mail - ##################
            ScriviSuIni(g_CartellaCondivisa & "\Email.ini", "Configurazioni", "Email", EmailTO, False)
            '########### - Oggetto - #############
            If NumeroEsclusoDalNomeFile() Then
                ScriviSuIni(g_CartellaCondivisa & "\Email.ini", "Configurazioni", "OggettoEmail", TipoDocumento.Text & " del " & DataDocumento.Text, False)
            Else
                ScriviSuIni(g_CartellaCondivisa & "\Email.ini", "Configurazioni", "OggettoEmail", TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text, False)
            End If
            '########### - Percorso File - #############
            ScriviSuIni(g_CartellaCondivisa & "\Email.ini", "Configurazioni", "PercorsoFile", g_CartellaCondivisaFileTemporanei & "\" & NomeFile, False)
            '############ - Body - ###############
            ScriviSuIni(g_CartellaCondivisa & "\Email.ini", "Configurazioni", "CorpoEmail", CorpoEmail, False)

            '################################## - Apertura entry E-Mail - ##################################
            '############ - Test esistenza componente - ##################
            If IO.File.Exists(My.Application.Info.DirectoryPath & "\Email.exe") = True Then
                ' Email.exe is started only when it sits next to the application, with the
                ' argument 1. If it is missing, the INI is still written but nothing opens and no
                ' message is shown.
                Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "Email.exe"), 1)
            End If

        End If

        '#################################### - Gestione Thunderbird - ###########################################
        If g_ClientDiPostaPredefinito = "Mozilla Thunderbird" Then
            ' Each probe that succeeds overwrites the previous one, so the last existing path in
            ' this order wins. The configured alternative path is tried only when no standard path
            ' exists.
            Dim ThunderbirdTrovato As Boolean
            ThunderbirdTrovato = False
            Dim CartellaComponenti As String = ""

            If IO.File.Exists("c:\Programmi\Mozilla Thunderbird\thunderbird.exe") = True Then
                CartellaComponenti = "c:\Programmi\Mozilla Thunderbird\thunderbird.exe"
                ThunderbirdTrovato = True
            End If

            If IO.File.Exists("c:\Program files (x86)\Mozilla Thunderbird\thunderbird.exe") = True Then
                CartellaComponenti = "c:\Program files (x86)\Mozilla Thunderbird\thunderbird.exe"
                ThunderbirdTrovato = True
            End If

            If IO.File.Exists("c:\Programmi (x86)\Mozilla Thunderbird\thunderbird.exe") = True Then
                CartellaComponenti = "c:\Programmi (x86)\Mozilla Thunderbird\thunderbird.exe"
                ThunderbirdTrovato = True
            End If
            If IO.File.Exists("c:\Program files\Mozilla Thunderbird\thunderbird.exe") = True Then
                CartellaComponenti = "c:\Program files\Mozilla Thunderbird\thunderbird.exe"
                ThunderbirdTrovato = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And ThunderbirdTrovato = False Then
                If IO.File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    CartellaComponenti = g_PercorsoAlternativoClientDiPosta
                    ThunderbirdTrovato = True
                End If
            End If
            If ThunderbirdTrovato = True Then
                'apre thunderbird
                If NumeroEsclusoDalNomeFile() Then
                    ' Thunderbird gets one -compose argument, a comma-separated list of
                    ' key='value' pairs. The whole list is quoted as a single argument. The body
                    ' here is the raw g_TestoEmail, not one of the encoded variants.
                    Shell(ArgomentoRigaComando(CartellaComponenti) & " -compose " & ArgomentoRigaComando("to='" & EmailTO & "',subject='" & TipoDocumento.Text & " del " & DataDocumento.Text & "',body='" & g_TestoEmail & "',attachment='" & g_CartellaCondivisaFileTemporanei & "\" & NomeFile & "'"), AppWinStyle.NormalFocus)
                Else
                    Shell(ArgomentoRigaComando(CartellaComponenti) & " -compose " & ArgomentoRigaComando("to='" & EmailTO & "',subject='" & TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text & "',body='" & g_TestoEmail & "',attachment='" & g_CartellaCondivisaFileTemporanei & "\" & NomeFile & "'"), AppWinStyle.NormalFocus)
                End If
            Else
                ' Returning here skips the final pause, and the exported PDF is left in the
                ' temporary folder.
                MsgBox("Mozilla Thunderbird non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If

        '#################################### - Gestione Outlook 2007 - ###########################################
        If g_ClientDiPostaPredefinito = "Outlook 2007" Then
            ' Each Outlook branch repeats the same probe-and-fallback pattern. Only the Office
            ' folder being probed changes.
            Dim OutlookTrovato As Boolean
            OutlookTrovato = False
            Dim CartellaComponenti As String = ""

            If IO.File.Exists("c:\Programmi\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi\Microsoft Office\Office12\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files (x86)\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files (x86)\Microsoft Office\Office12\OUTLOOK.exe"
                OutlookTrovato = True
            End If
            If IO.File.Exists("c:\Programmi (x86)\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi (x86)\Microsoft Office\Office12\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files\Microsoft Office\Office12\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And OutlookTrovato = False Then
                If IO.File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    CartellaComponenti = g_PercorsoAlternativoClientDiPosta
                    OutlookTrovato = True
                End If
            End If
            If OutlookTrovato = True Then
                ' /a attaches the exported PDF and /m receives the recipient followed by the
                ' subject and body parameters. Each piece is quoted separately by
                ' ArgomentoRigaComando.
                Shell(ArgomentoRigaComando(CartellaComponenti) + " /a " + ArgomentoRigaComando(g_CartellaCondivisaFileTemporanei + "\" + NomeFile) + " /m " + ArgomentoRigaComando(EmailTO + "&subject=" + Oggetto + "&body=" + BodyTMP), AppWinStyle.NormalFocus)
            Else
                MsgBox("Outlook 2007 non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If

        '#################################### - Gestione Outlook 2010 - ###########################################
        If g_ClientDiPostaPredefinito = "Outlook 2010" Then
            Dim OutlookTrovato As Boolean
            OutlookTrovato = False
            Dim CartellaComponenti As String = ""

            If IO.File.Exists("c:\Programmi\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi\Microsoft Office\Office14\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files (x86)\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files (x86)\Microsoft Office\Office14\OUTLOOK.exe"
                OutlookTrovato = True
            End If
            If IO.File.Exists("c:\Programmi (x86)\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi (x86)\Microsoft Office\Office14\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files\Microsoft Office\Office14\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And OutlookTrovato = False Then
                If IO.File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    CartellaComponenti = g_PercorsoAlternativoClientDiPosta
                    OutlookTrovato = True
                End If
            End If
            If OutlookTrovato = True Then
                Shell(ArgomentoRigaComando(CartellaComponenti) + " /a " + ArgomentoRigaComando(g_CartellaCondivisaFileTemporanei + "\" + NomeFile) + " /m " + ArgomentoRigaComando(EmailTO + "&subject=" + Oggetto + "&body=" + BodyTMP), AppWinStyle.NormalFocus)
            Else
                MsgBox("Outlook 2010 non risulta installato!", vbCritical)
                Exit Sub
            End If

        End If

        '#################################### - Gestione Outlook 2013 - ###########################################
        If g_ClientDiPostaPredefinito = "Outlook 2013" Then
            Dim OutlookTrovato As Boolean
            OutlookTrovato = False
            Dim CartellaComponenti As String = ""

            If IO.File.Exists("c:\Programmi\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi\Microsoft Office\Office15\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files (x86)\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files (x86)\Microsoft Office\Office15\OUTLOOK.exe"
                OutlookTrovato = True
            End If
            If IO.File.Exists("c:\Programmi (x86)\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi (x86)\Microsoft Office\Office15\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files\Microsoft Office\Office15\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And OutlookTrovato = False Then
                If IO.File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    CartellaComponenti = g_PercorsoAlternativoClientDiPosta
                    OutlookTrovato = True
                End If
            End If
            If OutlookTrovato = True Then
                Shell(ArgomentoRigaComando(CartellaComponenti) + " /a " + ArgomentoRigaComando(g_CartellaCondivisaFileTemporanei + "\" + NomeFile) + " /m " + ArgomentoRigaComando(EmailTO + "&subject=" + Oggetto + "&body=" + BodyTMP), AppWinStyle.NormalFocus)
            Else
                MsgBox("Outlook 2013 non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If

        '#################################### - Gestione Outlook 2016 - ###########################################
        If g_ClientDiPostaPredefinito = "Outlook 2016" Then
            ' Outlook 2016 is looked for under both root\Office16 and Office16, across four base
            ' folders. With eight probes, the last existing candidate is used.
            Dim OutlookTrovato As Boolean
            OutlookTrovato = False
            Dim CartellaComponenti As String = ""

            If IO.File.Exists("c:\Programmi\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi\Microsoft Office\root\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files (x86)\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files (x86)\Microsoft Office\root\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If
            If IO.File.Exists("c:\Programmi (x86)\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi (x86)\Microsoft Office\root\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files\Microsoft Office\root\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Programmi\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi\Microsoft Office\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files (x86)\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files (x86)\Microsoft Office\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If
            If IO.File.Exists("c:\Programmi (x86)\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Programmi (x86)\Microsoft Office\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If IO.File.Exists("c:\Program files\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                CartellaComponenti = "c:\Program files\Microsoft Office\Office16\OUTLOOK.exe"
                OutlookTrovato = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And OutlookTrovato = False Then
                If IO.File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    CartellaComponenti = g_PercorsoAlternativoClientDiPosta
                    OutlookTrovato = True
                End If
            End If
            If OutlookTrovato = True Then
                ' In this branch the subject follows the address after a question mark. The
                ' earlier Outlook branches join it with an ampersand.
                Shell(ArgomentoRigaComando(CartellaComponenti) + " /a " + ArgomentoRigaComando(g_CartellaCondivisaFileTemporanei + "\" + NomeFile) + " /m " + ArgomentoRigaComando(EmailTO + "?subject=" + Oggetto + "&body=" + BodyTMP), AppWinStyle.NormalFocus)
            Else
                MsgBox("Outlook 2016 non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If
        ' The UI thread is blocked for two seconds once a client has been started, or none
        ' matched. The early returns above skip this pause.
        Thread.Sleep(2000)
        On Error GoTo 0
        Exit Sub
' The cursor is restored because an error may occur while the wait cursor is still active.
Errore:
        Cursor = Cursors.Default 'Cursore normale
        ' Resume Next continues with the statement after the one that failed, rather than leaving
        ' the method.
        Resume Next
    End Sub
    ''' <summary>
    ''' Every character is percent-encoded from its Asc code in hexadecimal, except for two cases. A
    ''' carriage return becomes %0D and a line feed is dropped. For example, "Ciao" gives
    ''' "%43%69%61%6F" and a space gives "%20". Hex gives no leading zero, so codes below 16 produce
    ''' a single digit.
    ''' </summary>
    Function EliminaSpazi(ByVal TestoTMP As String) As String
        Dim Mask As String
        Dim Lettera As String
        Dim Indice As Integer

        Mask = ""
        Lettera = ""
        Indice = 1

        Do While Len(TestoTMP) >= Indice

            Lettera = Mid(TestoTMP, Indice, 1)

            If Asc(Lettera) = 13 Then Mask = Mask & "%0D"
            If Asc(Lettera) = 10 Then Mask = Mask & ""
            ' Code 176 is appended as the literal degree sign instead of its hexadecimal form.
            If Asc(Lettera) = 176 Then Mask = Mask & "°"

            ' This test keeps the encoded form out of the three special cases above, so each
            ' character is appended exactly once.
            If Asc(Lettera) <> 13 And Asc(Lettera) <> 10 And Asc(Lettera) <> 176 Then
                Mask = Mask & "%" & Hex(Asc(Lettera))
            End If
            Indice = Indice + 1
        Loop

        EliminaSpazi = Mask

    End Function
    ''' <summary>
    ''' Unlike EliminaSpazi, all characters are kept as they are except line breaks. For example,
    ''' "A" CR LF "B" becomes "A%0DB". An empty input returns an empty string.
    ''' </summary>
    Function EliminaInvio(ByVal TestoTMP As String) As String
        Dim Mask As String
        Dim Lettera As String
        Dim Indice As Integer

        Mask = ""
        Lettera = ""
        Indice = 1

        Do While Len(TestoTMP) >= Indice

            Lettera = Mid(TestoTMP, Indice, 1)

            Select Case Asc(Lettera)
                Case 13
                    Mask = Mask & "%0D"
                Case 10
                    Mask = Mask & ""
                Case Else
                    Mask = Mask & Lettera
            End Select
            Indice = Indice + 1
        Loop

        EliminaInvio = Mask

    End Function
    ''' <summary>
    ''' The value is wrapped in double quotes using the Windows command-line convention. A run of
    ''' backslashes is doubled when it ends before a quote or at the end of the string. Backslashes
    ''' elsewhere are copied unchanged. A null value is treated as empty and yields two quotes.
    ''' </summary>
    Private Function ArgomentoRigaComando(ByVal Valore As String) As String
        Dim Risultato As New System.Text.StringBuilder()
        Dim Barre As Integer = 0

        Risultato.Append(ChrW(34))
        ' Barre counts the pending backslashes, and they are written only once the next character
        ' is known.
        For Each Carattere As Char In If(Valore, "")
            If Carattere = "\"c Then
                Barre += 1
            Else
                If Carattere = ChrW(34) Then
                    ' Before an embedded quote, n pending backslashes become 2n + 1. For example,
                    ' a"b yields "a\"b" and x\"y yields "x\\\"y".
                    Risultato.Append("\"c, Barre * 2 + 1)
                Else
                    Risultato.Append("\"c, Barre)
                End If
                Barre = 0
                Risultato.Append(Carattere)
            End If
        Next
        ' Trailing backslashes are doubled so the closing quote is not escaped. For example,
        ' C:\dir\ yields "C:\dir\\".
        Risultato.Append("\"c, Barre * 2)
        Risultato.Append(ChrW(34))

        Return Risultato.ToString()
    End Function
    Private Sub OpzioniStampaDocumento_Click(sender As Object, e As EventArgs) Handles OpzioniStampaDocumentoToolStripMenuItem.Click
        ' The options form is shown modally. Settings it stores, such as the conditions to attach,
        ' are read by the next send.
        F_OpzioniStampaDocumento.ShowDialog()
    End Sub
    Private Sub InformazioniRiferimento_Click(sender As Object, e As EventArgs) Handles InformazioniRiferimento.Click
        ' Any error while showing the information box is ignored, and the click ends quietly.
        On Error Resume Next

        ' The text goes through the shared g_TestoInformazioni, which must be set before
        ' F_Informazioni is shown.
        g_TestoInformazioni = "In questa sezione devono essere inseriti i dati del documento ricevuto dal fornitore." & vbCrLf & vbCrLf
        g_TestoInformazioni = g_TestoInformazioni & "Automaticamente il programma potrà così creare le relative scadenze ..."
        F_Informazioni.ShowDialog()

        On Error GoTo 0
    End Sub

    Private Sub VisualizzaMagazziniInRighe_MouseUp(sender As Object, e As MouseEventArgs) Handles VisualizzaMagazziniInRighe.MouseUp
        ' The serial, lot and GroupBox27 controls are disabled before the grid is resized. They
        ' are re-enabled below only when the warehouse column is hidden.
        VisualizzaSeriali.Enabled = False
        VisualizzaLotti.Enabled = False
        GroupBox27.Enabled = False
        ' DimensionaGrigliaRighe runs before the current cell is set, so the cell chosen below
        ' matches the new column layout.
        DimensionaGrigliaRighe()
        ' When the column is shown, the warehouse cell of the first row is selected. Otherwise the
        ' first column of the last row is selected. Either way the grid needs at least one row.
        If VisualizzaMagazziniInRighe.Checked = True Then
            Righe.Focus()
            Righe.CurrentCell = Righe(NumColCodiceMagazzino, 0)
        Else
            Righe.Focus()
            Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
        End If
        ' While warehouses are shown in the rows, the three controls stay disabled until the
        ' option is cleared again.
        If VisualizzaMagazziniInRighe.Checked = False Then
            VisualizzaSeriali.Enabled = True
            VisualizzaLotti.Enabled = True
            GroupBox27.Enabled = True

        End If
    End Sub
End Class
