' Handles the payment-reminder window, covering two jobs: sending a reminder email through the
' configured mail client, and creating, editing and deleting reminder templates in
' TabellaModelliSollecitoPagamento over the shared ConnessioneDB connection. To send,
' InviaEmail_Click checks the input and builds the body with PreparaCorpoDaInviare. It can mark
' the selected due dates as sent, then either writes Email.ini for Email.exe or finds a client
' executable and starts it with the body encoded by EliminaSpazi or ArgomentoRigaDiComando. The
' template handlers share the Indice text box as the selected template's key, where empty or 0
' means a new template. Each handler builds its SQL in the shared g_Comando and reloads the list
' with CaricaModelliSolleciti.
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class F_SollecitiPagamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exits early without sending when any guard fails. The guards are a "SollerixRead" licence,
    ''' an empty template body, no mail client configured, no due date selected, or due dates from
    ''' different customers. Otherwise exactly one of the client branches below runs, chosen by
    ''' matching g_ClientDiPostaPredefinito against fixed strings.
    ''' </summary>
    Private Sub InviaEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InviaEmail.Click
        ' The errore handler resets the cursor and uses Resume Next. A runtime error in any
        ' statement, such as a failed File.Delete or Shell, is skipped and execution continues
        ' with the following statement.
        On Error GoTo errore
        Dim PercorsoExe As String
        Dim TrovatoCliente As Boolean

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        ' Checks the template body in Corpo rather than the prepared text in CorpoDaInviare, which
        ' does not exist yet at this point.
        If Trim(Corpo.Text) = "" Then
            MsgBox("Attenzione il corpo deve esser valorizzato!", vbCritical)
            Nome.Focus()
            Exit Sub
        End If
        If g_ClientDiPostaPredefinito = "" Then
            MsgBox("Attenzione, non è stato selezionato alcun client di posta." + vbCr + "Per impostare il client di posta da utilizzare andare in:" + vbCr + """File"" -> ""Configurazioni"" -> ""Parametri""", vbExclamation)
            Exit Sub
        End If
        If ControllaSeSelezionataAlmenoUnaScadenza() = False Then
            MsgBox("Selezionare le scadenze da inserire!", vbExclamation)
            Exit Sub
        End If

        ' Fills CorpoDaInviare, which every client branch reads. It runs before the same-customer
        ' check, so the body is rebuilt even when that check then stops the send.
        PreparaCorpoDaInviare()

        If LeScadenzeFannoParteDellaStessaAnagrafica = False Then
            MsgBox("Attenzione! Sono state selezionate scadenze appartenenti a clienti diversi.", vbExclamation)
            Exit Sub
        End If

        ' Marking happens before any client executable is looked for. Answering Yes marks the due
        ' dates even if a branch below then reports the client as not installed. vbDefaultButton2
        ' makes No the default answer.
        If MsgBox("Impostare i solleciti delle scadenze selezionate come inviati?", vbQuestion + vbDefaultButton2 + vbYesNo) = vbYes Then
            ImpostaScadenzeComeInviate()
        End If

        ' The recipient comes from EmailAnagrafica. Mittente is passed as the subject in every
        ' branch, not as a sender address.
        Dim DestinatarioMail As String = EmailAnagrafica.Text
        Dim Mittente As String = "Sollecito pagamento scadenze"

        Cursor = Cursors.Default

        ' Deletes any Email.ini under the user's ApplicationData\BelneNix folder, but writes the
        ' new keys to Email.ini in g_CartellaCondivisa. Email.exe is started only if it sits next
        ' to this application's executable.
        If g_ClientDiPostaPredefinito = "Outlook 2003 / Windows Live Mail / Outlook Express" Then
            If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\BelneNix\Email.ini") Then
                File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\BelneNix\Email.ini")
            End If
            ' Each call writes one key in the Configurazioni section. Recipient, subject, an empty
            ' PercorsoFile and the body are all written before Email.exe is launched.
            ScriviSuIni(g_CartellaCondivisa + "\Email.ini", "Configurazioni", "Email", DestinatarioMail, False)
            ScriviSuIni(g_CartellaCondivisa + "\Email.ini", "Configurazioni", "OggettoEmail", Trim(Mittente), False)
            ScriviSuIni(g_CartellaCondivisa + "\Email.ini", "Configurazioni", "PercorsoFile", "", False)
            ' Email.exe turns only "%0D" back into a line break (Form1.InserisciInvio) and takes the rest
            ' as written, so the body is not %XX-encoded here as it is for the command lines below.
            ScriviSuIni(g_CartellaCondivisa + "\Email.ini", "Configurazioni", "CorpoEmail", Replace(Replace(Replace(SostituisciLettereAccentate(Trim(CorpoDaInviare.Text)), vbCrLf, "%0D"), vbCr, "%0D"), vbLf, "%0D"), False)

            'Lancio email.exe
            If File.Exists(My.Application.Info.DirectoryPath + "\Email.exe") = True Then
                ' The integer argument 1 is converted to the string "1" and passed as Email.exe's
                ' command line.
                System.Diagnostics.Process.Start(IO.Path.Combine(My.Application.Info.DirectoryPath, "Email.exe"), 1)
            End If
        End If

        'Mozilla Thunderbird
        If g_ClientDiPostaPredefinito = "Mozilla Thunderbird" Then
            ' TrovatoCliente and PercorsoExe are shared by all branches, so each branch resets
            ' them before probing.
            TrovatoCliente = False
            PercorsoExe = ""
            ' All four locations are tested in turn and each hit overwrites PercorsoExe. When
            ' several exist, the last one found wins, so "c:\Program files" takes precedence over
            ' the others.
            If File.Exists("c:\Programmi\Mozilla Thunderbird\thunderbird.exe") = True Then
                PercorsoExe = "c:\Programmi\Mozilla Thunderbird\thunderbird.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files (x86)\Mozilla Thunderbird\thunderbird.exe") = True Then
                PercorsoExe = "c:\Program files (x86)\Mozilla Thunderbird\thunderbird.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Programmi (x86)\Mozilla Thunderbird\thunderbird.exe") = True Then
                PercorsoExe = "c:\Programmi (x86)\Mozilla Thunderbird\thunderbird.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files\Mozilla Thunderbird\thunderbird.exe") = True Then
                PercorsoExe = "c:\Program files\Mozilla Thunderbird\thunderbird.exe"
                TrovatoCliente = True
            End If

            ' The user-configured path is a fallback only. It is used solely when none of the
            ' standard locations exists, and only if that file itself exists.
            If g_PercorsoAlternativoClientDiPosta <> "" And TrovatoCliente = False Then
                If File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    PercorsoExe = g_PercorsoAlternativoClientDiPosta
                    TrovatoCliente = True
                End If
            End If

            If TrovatoCliente = True Then
                ' Builds a -compose argument with to, subject and body in single quotes. The
                ' recipient and body go through ArgomentoRigaDiComando so embedded double quotes
                ' are backslash-escaped. The body is not %-encoded here, so its line breaks stay
                ' raw.
                Shell(PercorsoExe + " -compose " + """" + "to=" + "'" + ArgomentoRigaDiComando(DestinatarioMail) + "'" + ",subject=" + "'" + Trim(Mittente) + "'" + ",body=" + "'" + ArgomentoRigaDiComando(SostituisciLettereAccentate(Trim(CorpoDaInviare.Text))) + "'", vbNormalFocus)
            Else
                ' Leaving here skips the two-second pause at the end of the method.
                MsgBox("Mozilla Thunderbird non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If

        'Outlook 2007
        If g_ClientDiPostaPredefinito = "Outlook 2007" Then
            TrovatoCliente = False
            PercorsoExe = ""
            If File.Exists("c:\Programmi\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi\Microsoft Office\Office12\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files (x86)\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files (x86)\Microsoft Office\Office12\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Programmi (x86)\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi (x86)\Microsoft Office\Office12\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files\Microsoft Office\Office12\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files\Microsoft Office\Office12\OUTLOOK.exe"
                TrovatoCliente = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And TrovatoCliente = False Then
                If File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    PercorsoExe = g_PercorsoAlternativoClientDiPosta
                    TrovatoCliente = True
                End If
            End If

            If TrovatoCliente = True Then
                ' Passes Outlook a mailto-style string after /m. The subject and body are
                ' %-encoded by EliminaSpazi so spaces and line breaks stay inside one quoted
                ' argument. In the 2007–2013 branches the recipient is followed by "&subject=".
                Shell(PercorsoExe & " /c ipm.note /m """ & ArgomentoRigaDiComando(DestinatarioMail) & "&subject=" & EliminaSpazi(Mittente) & "&body=" & EliminaSpazi(SostituisciLettereAccentate(Trim(CorpoDaInviare.Text))) & """", vbNormalFocus)
            Else
                MsgBox("Outlook 2007 non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If

        'Outlook 2010
        If g_ClientDiPostaPredefinito = "Outlook 2010" Then
            TrovatoCliente = False
            PercorsoExe = ""
            If File.Exists("c:\Programmi\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi\Microsoft Office\Office14\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files (x86)\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files (x86)\Microsoft Office\Office14\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Programmi (x86)\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi (x86)\Microsoft Office\Office14\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files\Microsoft Office\Office14\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files\Microsoft Office\Office14\OUTLOOK.exe"
                TrovatoCliente = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And TrovatoCliente = False Then
                If File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    PercorsoExe = g_PercorsoAlternativoClientDiPosta
                    TrovatoCliente = True
                End If
            End If

            If TrovatoCliente = True Then
                ' The Trim around EliminaSpazi changes nothing, because every space has already
                ' become "%20".
                Shell(PercorsoExe & " /c ipm.note /m """ & ArgomentoRigaDiComando(DestinatarioMail) & "&subject=" & Trim(EliminaSpazi(Mittente)) & "&body=" & EliminaSpazi(SostituisciLettereAccentate(Trim(CorpoDaInviare.Text))) & """", vbNormalFocus)
            Else
                MsgBox("Outlook 2010 non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If

        'Outlook 2013
        If g_ClientDiPostaPredefinito = "Outlook 2013" Then
            TrovatoCliente = False
            PercorsoExe = ""
            If File.Exists("c:\Programmi\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi\Microsoft Office\Office15\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files (x86)\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files (x86)\Microsoft Office\Office15\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Programmi (x86)\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi (x86)\Microsoft Office\Office15\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files\Microsoft Office\Office15\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files\Microsoft Office\Office15\OUTLOOK.exe"
                TrovatoCliente = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And TrovatoCliente = False Then
                If File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    PercorsoExe = g_PercorsoAlternativoClientDiPosta
                    TrovatoCliente = True
                End If
            End If

            If TrovatoCliente = True Then
                Shell(PercorsoExe & " /c ipm.note /m """ & ArgomentoRigaDiComando(DestinatarioMail) & "&subject=" & EliminaSpazi(Mittente) & "&body=" & EliminaSpazi(SostituisciLettereAccentate(Trim(CorpoDaInviare.Text))) & """", vbNormalFocus)
            Else
                MsgBox("Outlook 2013 non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If

        'Outlook 2016
        If g_ClientDiPostaPredefinito = "Outlook 2016" Then
            TrovatoCliente = False
            PercorsoExe = ""
            ' Probes both the root\Office16 and the Office16 layouts. The Office16 checks run
            ' last, so that layout wins when both are installed.
            If File.Exists("c:\Programmi\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi\Microsoft Office\root\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files (x86)\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files (x86)\Microsoft Office\root\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Programmi (x86)\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi (x86)\Microsoft Office\root\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files\Microsoft Office\root\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files\Microsoft Office\root\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If

            If File.Exists("c:\Programmi\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi\Microsoft Office\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files (x86)\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files (x86)\Microsoft Office\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Programmi (x86)\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Programmi (x86)\Microsoft Office\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If
            If File.Exists("c:\Program files\Microsoft Office\Office16\OUTLOOK.exe") = True Then
                PercorsoExe = "c:\Program files\Microsoft Office\Office16\OUTLOOK.exe"
                TrovatoCliente = True
            End If

            If g_PercorsoAlternativoClientDiPosta <> "" And TrovatoCliente = False Then
                If File.Exists(g_PercorsoAlternativoClientDiPosta) = True Then
                    PercorsoExe = g_PercorsoAlternativoClientDiPosta
                    TrovatoCliente = True
                End If
            End If

            If TrovatoCliente = True Then
                ' Unlike the older Outlook branches, the recipient is separated from the rest by
                ' "?subject=", as in a mailto URL.
                Shell(PercorsoExe & " /c ipm.note /m """ & ArgomentoRigaDiComando(DestinatarioMail) & "?subject=" & EliminaSpazi(Mittente) & "&body=" & EliminaSpazi(SostituisciLettereAccentate(Trim(CorpoDaInviare.Text))) & """", vbNormalFocus)
            Else
                MsgBox("Outlook 2016 non risulta installato!", vbCritical)
                Exit Sub
            End If
        End If


        ' Blocks the UI thread for two seconds. This is reached only when no branch left through
        ' Exit Sub.
        System.Threading.Thread.Sleep(2000)
        On Error GoTo 0
        Exit Sub
errore:
        Cursor = Cursors.Default
        Resume Next
    End Sub

    ''' <summary>
    ''' %-encodes every character. CR and LF each become "%0D", so a CRLF pair yields "%0D%0D". For
    ''' example, "Ciao" followed by CRLF gives "%43%69%61%6F%0D%0D", and a space becomes "%20". An
    ''' empty input returns "".
    ''' </summary>
    Function EliminaSpazi(ByVal TestoTMP As String) As String
        Dim Carattere As String
        Dim IndiceCarattere As Integer
        Dim TMP As String = ""
        Dim Testo As String = ""
        For IndiceCarattere = 1 To Len(TestoTMP)
            Carattere = Mid(TestoTMP, IndiceCarattere, 1)
            If Asc(Carattere) = 13 Then
                Testo = Testo + "%0D"
            End If
            If Asc(Carattere) = 10 Then
                Testo = Testo + "%0D"
            End If
            ' Characters whose Asc code is 176 or 128 are appended as the literal characters shown
            ' rather than being %-encoded.
            If Asc(Carattere) = 176 Then
                Testo = Testo + "°"
            End If
            If Asc(Carattere) = 128 Then
                Testo = Testo + "€"
            End If

            ' Hex does not pad to two digits, so a character with code below 16 other than CR or
            ' LF is written with a single digit. A tab (9), for example, becomes "%9".
            If Asc(Carattere) <> 13 And Asc(Carattere) <> 10 And Asc(Carattere) <> 176 And Asc(Carattere) <> 128 Then
                Testo = Testo + "%" + Hex(Asc(Carattere))
            End If

        Next IndiceCarattere
        TMP = Testo
        EliminaSpazi = TMP
    End Function

    ''' <summary>
    ''' Escapes double quotes for a Windows command-line argument. Each quote gets a backslash, and
    ''' any backslashes right before it are doubled. For example, a\"b becomes a\\\"b. Backslashes
    ''' not followed by a quote are left unchanged, and Nothing yields "".
    ''' </summary>
    Private Function ArgomentoRigaDiComando(ByVal Testo As String) As String
        If Testo Is Nothing Then Return ""
        Return System.Text.RegularExpressions.Regex.Replace(Testo, "(\\*)""", "$1$1\""")
    End Function

    ''' <summary>
    ''' Empties the template fields. With Indice cleared, Val(Indice.Text) is 0, which
    ''' Registra_Click treats as a new template and Cancella_Click as no selection.
    ''' </summary>
    Sub PulisciCampiModelloSollecito()
        Indice.Text = ""
        Nome.Text = ""
        Corpo.Text = ""
        InserisciTotaleScadenze.Checked = False
        CodiceBancaAssociata.Text = ""
    End Sub

    ''' <summary>
    ''' Deletes the template whose key is in Indice after a confirmation, logs the deletion, then
    ''' clears the fields and reloads the template list.
    ''' </summary>
    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click
        Dim Comando As New MySqlCommand

        ' Val of an empty or non-numeric text gives 0, so nothing is deleted unless a template has
        ' been loaded.
        If Val(Indice.Text) = 0 Then
            MsgBox("Selezionare il modello di sollecito da cancellare!", vbCritical)
            Exit Sub
        End If

        If MsgBox("Attenzione, cancellare il modello di sollecito selezionato?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        ' Val turns the key into a number before it is concatenated into the DELETE statement.
        g_Comando = "DELETE from TabellaModelliSollecitoPagamento where indice = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' The log entry is written before PulisciCampiModelloSollecito, while Nome.Text still
        ' holds the deleted template's name.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Cancellazione modello sollecito di pagamento (" & Nome.Text & ")", False)
        End If

        PulisciCampiModelloSollecito()
        CaricaModelliSolleciti()
    End Sub

    Private Sub Nuovo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nuovo.Click
        ' Resets the form for a new template. The cleared Indice makes the next save an INSERT.
        PulisciCampiModelloSollecito()
        CaricaModelliSolleciti()
        Nome.Focus()
    End Sub

    ''' <summary>
    ''' Saves the template after validation. It chooses UPDATE or INSERT by whether a row with the
    ''' current Indice exists. After an insert it loads the new key back into Indice, then logs and
    ''' reloads the list.
    ''' </summary>
    Private Sub Registra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Registra.Click
        Dim Comando As New MySqlCommand
        Dim MyDATAREADER As MySqlDataReader
        Dim Inserisci As Boolean

        If Trim(Nome.Text) = "" Then
            MsgBox("Valorizzare il nome del modello di sollecito!", vbCritical)
            Nome.Focus()
            Exit Sub
        End If

        If Trim(Corpo.Text) = "" Then
            MsgBox("Valorizzare il corpo del modello di sollecito!", vbCritical)
            Corpo.Focus()
            Exit Sub
        End If

        ' The current Indice is passed so that re-saving a template under its own name is not
        ' reported as a duplicate.
        If EsistenzaNome(Val(Indice.Text), Nome.Text) = True Then
            MsgBox("Attenzione, esiste già un modello con questo nome!", vbCritical)
            Exit Sub
        End If

        ' Confirmation is asked only when editing an existing template, not when creating one.
        If Val(Indice.Text) <> 0 Then
            If MsgBox("Attenzione salvare le modifiche apportate al modello di sollecito selezionato?", vbQuestion + vbYesNo) = vbNo Then
                Exit Sub
            End If
        End If

        ' Whether a row with this key still exists decides the statement. An empty Indice (0), or
        ' a key whose row has since been deleted, produces an INSERT.
        g_Comando = "Select Indice from TabellaModelliSollecitoPagamento where indice = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyDATAREADER = Comando.ExecuteReader
        If MyDATAREADER.HasRows = True Then
            g_Comando = "UPDATE TabellaModelliSollecitoPagamento SET "
            g_Comando = g_Comando & "Nome = '" & Trim(ConvertiInStringa(Nome.Text)) & "', "
            ' The body is saved from Corpo.Rtf, so the stored value is RTF markup rather than
            ' plain text.
            g_Comando = g_Comando & "Corpo = '" & Trim(ConvertiInStringa(Corpo.Rtf)) & "', "
            ' Boolean.GetHashCode returns 1 for True and 0 for False, which is written as the
            ' numeric InserisciTotale value.
            g_Comando = g_Comando & "InserisciTotale = " & InserisciTotaleScadenze.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "CodiceBancaAssociata = '" & Trim(ConvertiInStringa(CodiceBancaAssociata.Text)) & "' "
            g_Comando = g_Comando & "WHERE indice = " & Val(Indice.Text) & " "
            Inserisci = False
        Else
            g_Comando = "INSERT INTO TabellaModelliSollecitoPagamento (Nome, Corpo, InserisciTotale, CodiceBancaAssociata) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Nome.Text)) & "', "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(Corpo.Rtf)) & "', "
            g_Comando = g_Comando & "" & InserisciTotaleScadenze.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "'" & Trim(ConvertiInStringa(CodiceBancaAssociata.Text)) & "' "
            g_Comando = g_Comando & ") "
            Inserisci = True
        End If

        ' The reader must be closed before ExecuteNonQuery. A MySqlConnection allows only one open
        ' reader, and running another command while it is open throws.
        MyDATAREADER.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        If Inserisci = True Then
            ' Takes the largest Indice as the key of the row just inserted and writes it to
            ' Indice.Text. Saving again therefore updates that row instead of inserting a copy.
            g_Comando = "Select Indice from TabellaModelliSollecitoPagamento where indice > 0 order by indice desc"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            MyDATAREADER = Comando.ExecuteReader
            If MyDATAREADER.HasRows = True Then
                MyDATAREADER.Read()
                Indice.Text = MyDATAREADER("Indice")
            End If
            MyDATAREADER.Close()
        End If

        If g_DisabilitaLogOperazioni = False Then
            If Inserisci = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione modello sollecito di pagamento (" & Nome.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica modello sollecito di pagamento (" & Nome.Text & ")", False)
            End If
        End If


        CaricaModelliSolleciti()
        ' Shown modally after the list has been reloaded, on both the insert and the update path.
        F_MsgBox.ShowDialog()
    End Sub

    ''' <summary>
    ''' Looks up templates by exact name and reads only the first row returned. It reports a
    ''' duplicate only when that row's Indice differs from IndiceTMP.
    ''' </summary>
    Function EsistenzaNome(ByVal IndiceTMP As Long, ByVal NomeTMP As String) As Boolean
        Dim Comando As New MySqlCommand
        Dim MyDATAREADER As MySqlDataReader
        Dim Esiste As Boolean = False

        g_Comando = "Select Indice, Nome from TabellaModelliSollecitoPagamento where Nome = '" & ConvertiInStringa(NomeTMP) & "' "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyDATAREADER = Comando.ExecuteReader
        If MyDATAREADER.HasRows = True Then
            MyDATAREADER.Read()
            ' For example, when editing template 5 named "Base" the row found has Indice 5, so the
            ' result is False. Saving a new template (IndiceTMP 0) under the existing name "Base"
            ' gives True.
            If MyDATAREADER("Indice") <> IndiceTMP Then
                Esiste = True
            End If
        End If
        MyDATAREADER.Close()

        EsistenzaNome = Esiste
    End Function


End Class
