' Exports an invoice shown on this form as an electronic-invoice XML file, and can also send it
' through the send routine and refresh the local status afterwards. Esporta_Click and Invia_Click
' check the licence, credentials and errors, and ask the user to confirm. Each then sets
' TipoDiPulsanteCliccato and calls EsportaFileXML. EsportaFileXML reads that flag, together with
' g_InviaEsportaFattura for multiple sends, to pick or reuse the transmission progressive and
' build the file name. It stores the full path in g_NomeFileFatturaElettronicaPADaEsportare, which
' the click handlers then open or send. Other handlers add DDT and linked-invoice references to
' TabellaDatiAggiuntiviPA and reload the reference grid.
Imports System.IO
Imports System.IO.Compression
Imports MySql.Data.MySqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Schema

Partial Public Class F_EsportazioneInvioXML
    Inherits Form

    ''' <summary>
    ''' Adds the first row of GrigliaRiferimenti as a 'Fatture Collegate' reference, using cell 4 as
    ''' the number and cell 5 as the date. It inserts the row only when GrigliaRiferimentiDocumenti
    ''' does not already list that type and number, so repeated calls do not duplicate it.
    ''' </summary>
    Public Sub InserisciRiferimentoFatturaSeNotaDiCredito()
        ' Any runtime error, such as an empty grid or a failed query, is suppressed and execution
        ' continues with the following statement.
        On Error Resume Next

        Dim WrComando As New MySqlCommand
        If EsistenzaDocumentoInGrigliaRiferimenti("Fatture Collegate", Trim(GrigliaRiferimenti.Rows(0).Cells(4).FormattedValue)) = False Then
            g_Comando = "INSERT INTO TabellaDatiAggiuntiviPA (IndiceDocumento, Tipo, Data, Numero, CodiceCommessaConvenzione, CodiceCUP, CodiceCIG) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(g_IndiceFatturaDaEsportareInviare) & ", "
            g_Comando = g_Comando & "'Fatture Collegate', "
            ' A cell that is not a date is stored as SQL Null, not as a string.
            If IsDateCris(GrigliaRiferimenti.Rows(0).Cells(5).FormattedValue) = True Then
                g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(GrigliaRiferimenti.Rows(0).Cells(5).FormattedValue)) & "', "
            Else
                g_Comando = g_Comando & "Null, "
            End If
            ' The number is passed as a parameter, while the index and date are put straight into
            ' the text. The three trailing empty strings fill the commessa, CUP and CIG columns.
            g_Comando = g_Comando & "@Numero, "
            WrComando.Parameters.AddWithValue("@Numero", Trim(GrigliaRiferimenti.Rows(0).Cells(4).FormattedValue))
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'', "
            g_Comando = g_Comando & "'' "
            g_Comando = g_Comando & ")"
            WrComando.CommandText = g_Comando
            WrComando.Connection = ConnessioneDB
            WrComando.ExecuteNonQuery()
            WrComando.Dispose()
            ' Reloads the documents grid so that the next existence check sees the new row.
            AggiornaGrigliaRiferimentiDocumenti(g_IndiceFatturaDaEsportareInviare)
        End If

        'Con la seguente istruzione avvio la modalità standard degli errori (necessario per come è costruita la comunicazione FE). 
        'Questo istruzione va messa ogni volta dopo la gestione degli errori
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Collects every reference row whose type is DDT or D.D.T. (any case) and is not yet listed.
    ''' It builds all the INSERT statements into one string separated by semicolons and runs them as
    ''' a single command.
    ''' </summary>
    Private Sub ImportaDDT_Click(sender As Object, e As EventArgs) Handles ImportaDDT.Click
        On Error Resume Next

        Dim WrComando As New MySqlCommand
        Dim StringaComando As String = ""
        'per ogni riga di DDT inserito nella fattura e riferimento del documento, si inserisce il DDT
        For ii As Integer = 0 To GrigliaRiferimenti.RowCount - 1
            ' Or does not short-circuit here, so both comparisons are always evaluated.
            If UCase(GrigliaRiferimenti.Rows(ii).Cells(3).FormattedValue) = "DDT" Or UCase(GrigliaRiferimenti.Rows(ii).Cells(3).FormattedValue) = "D.D.T." Then
                ' The check reads only GrigliaRiferimentiDocumenti, which is refreshed after the
                ' batch runs, not after each row.
                If EsistenzaDocumentoInGrigliaRiferimenti("DDT", Trim(GrigliaRiferimenti.Rows(ii).Cells(4).FormattedValue)) = False Then
                    StringaComando = StringaComando & "INSERT INTO TabellaDatiAggiuntiviPA (IndiceDocumento, Tipo, Data, Numero, CodiceCommessaConvenzione, CodiceCUP, CodiceCIG) "
                    StringaComando = StringaComando & "VALUES ("
                    StringaComando = StringaComando & "" & Val(g_IndiceFatturaDaEsportareInviare) & ", "
                    StringaComando = StringaComando & "'DDT', "
                    If IsDateCris(GrigliaRiferimenti.Rows(ii).Cells(5).FormattedValue) = True Then
                        StringaComando = StringaComando & "'" & ConvertiInDataPerDBMySQL(DateValue(GrigliaRiferimenti.Rows(ii).Cells(5).FormattedValue)) & "', "
                    Else
                        StringaComando = StringaComando & "Null, "
                    End If
                    ' The row index is added to each parameter name so that several INSERTs in the
                    ' same command do not collide. For example, DDT rows 0 and 2 produce @Numero0
                    ' and @Numero2.
                    StringaComando = StringaComando & "@Numero" & ii & ", "
                    WrComando.Parameters.AddWithValue("@Numero" & ii, Trim(GrigliaRiferimenti.Rows(ii).Cells(4).FormattedValue))
                    StringaComando = StringaComando & "'', "
                    StringaComando = StringaComando & "'', "
                    StringaComando = StringaComando & "'' "
                    StringaComando = StringaComando & ");"
                End If
            End If
        Next

        ' If no row qualified, the string stays empty and no command is sent. The grid is still
        ' refreshed and errors are rechecked.
        If StringaComando <> "" Then
            WrComando.CommandText = StringaComando
            WrComando.Connection = ConnessioneDB
            WrComando.ExecuteNonQuery()
            WrComando.Dispose()
        End If

        'Aggiornamento Griglia Riferimenti Documenti
        AggiornaGrigliaRiferimentiDocumenti(g_IndiceFatturaDaEsportareInviare)
        ControllaErrori()

        'Con la seguente istruzione avvio la modalità standard degli errori (necessario per come è costruita la comunicazione FE). 
        'Questo istruzione va messa ogni volta dopo la gestione degli errori
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Scans GrigliaRiferimentiDocumenti for a row whose type (cell 2) and number (cell 4) both
    ''' match, ignoring case. It stops at the first match and returns False for an empty grid.
    ''' </summary>
    Function EsistenzaDocumentoInGrigliaRiferimenti(ByVal TipoDocumento As String, ByVal NumeroDocumento As String) As Boolean
        Dim DocumentoPresente As Boolean = False
        For ii As Integer = 0 To GrigliaRiferimentiDocumenti.RowCount - 1
            If UCase(GrigliaRiferimentiDocumenti.Rows(ii).Cells(2).FormattedValue) = UCase(TipoDocumento) And UCase(GrigliaRiferimentiDocumenti.Rows(ii).Cells(4).FormattedValue) = UCase(NumeroDocumento) Then
                DocumentoPresente = True
                Exit For
            End If
        Next
        Return DocumentoPresente
    End Function

    Private Sub ApriAssociazioni_Click(sender As Object, e As EventArgs) Handles ApriAssociazioni.Click
        ' Owned by this window, it stays above it (shown without owner, a click here covered it).
        F_AssociazioneDocumentiFatturaPA.Show(Me)
        ' These run after Show, in this order: load the documents, size the grid, fill it, size
        ' the linked-documents grid, load the associations for the row, then give focus to the
        ' grid.
        F_AssociazioneDocumentiFatturaPA.CaricaDocumentiInseriti()
        F_AssociazioneDocumentiFatturaPA.DimensionaGriglia()
        F_AssociazioneDocumentiFatturaPA.InserisciDati()
        F_AssociazioneDocumentiFatturaPA.DimensionaGrigliaDocumentiCollegati()
        F_AssociazioneDocumentiFatturaPA.CaricaAssociazioniRiga()
        F_AssociazioneDocumentiFatturaPA.Griglia.Focus()
    End Sub


    ''' <summary>
    ''' Builds a transmission progressive for batch exports from the seconds elapsed since a fixed
    ''' reference day. It adds a module counter that grows by one on each call, so invoices exported
    ''' within the same second still differ. For example, three calls at the same moment, with 1000
    ''' elapsed seconds, encode 1000, 1001 and 1002.
    ''' </summary>
    Function TrovaNuovoProgressivoFEPerInvioMultiplo() As String

        Dim IntervalloSecondi As Long

        ' With the counter at 0, both branches give the same value. The counter only adds an
        ' offset from the second call onward.
        If PrimoSecondoPerProgressivoInvioEsportazioneMultiplaFatture = 0 Then
            IntervalloSecondi = DateDiff(DateInterval.Second, DateValue("01/01/2019"), Now)
        Else
            IntervalloSecondi = DateDiff(DateInterval.Second, DateValue("01/01/2019"), Now) + PrimoSecondoPerProgressivoInvioEsportazioneMultiplaFatture
        End If

        PrimoSecondoPerProgressivoInvioEsportazioneMultiplaFatture = PrimoSecondoPerProgressivoInvioEsportazioneMultiplaFatture + 1

        ' The number is passed to the base-62 encoder to give the short progressive string.
        TrovaNuovoProgressivoFEPerInvioMultiplo = CodificaProgressivoDiInvioBase62(IntervalloSecondi)

    End Function

    Public Sub Esporta_Click(sender As Object, e As EventArgs) Handles Esporta.Click
        ' The read-only licence type cannot export.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        ' EsportaFileXML reads this flag to take the export path for progressive and stylesheet.
        TipoDiPulsanteCliccato = "Esporta"

        ' Messaggi holds the validation errors. Any text there asks for confirmation, with No as
        ' the default button.
        If Trim(Messaggi.Text) <> "" Then
            If MsgBox("Attenzione sono presenti errori nella fattura elettronica, procedere ugualmente?", vbYesNo + vbDefaultButton2 + vbQuestion) = vbNo Then
                Exit Sub
            End If
        End If

        If Directory.Exists(PercorsoFile.Text) = False Then
            MsgBox("Attenzione, percorso di destinazione inesistente!", vbExclamation)
            Exit Sub
        End If

        ' The reference fields count as unfilled when their back colour matches that of
        ' NomeFileBlocco01 and no reference rows exist. Only then is the user warned.
        If NumeroRiferimentiDocumenti.BackColor = NomeFileBlocco01.BackColor And DataRiferimentiDocumenti.BackColor = NomeFileBlocco01.BackColor And GrigliaRiferimentiDocumenti.RowCount = 0 Then
            If MsgBox("Attenzione, non sono stati inseriti i riferimenti del documento del fornitore, continuare ugualmente?", vbYesNo + vbDefaultButton2 + vbCritical + vbQuestion) = vbNo Then
                DataRiferimentiDocumenti.Focus()
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The user-chosen folder is the destination. EsportaFileXML sets
        ' g_NomeFileFatturaElettronicaPADaEsportare, which is opened below.
        EsportaFileXML(PercorsoFile.Text)
        Me.Cursor = Cursors.Default

        ' An attachment too large stops EsportaXML before the file is written.
        If ErroreCreazioneXML = True Then Exit Sub

        If g_DisabilitaLogOperazioni = False Then
            'Scrittura Log
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Esportazione in XML del documento (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & ")", False)
        End If

        MsgBox("Esportazione Effettuata!" & vbCr & "(è consigliato controllare il contenuto del file esportato)", vbInformation)
        If MsgBox("Aprire il file creato?", vbQuestion + vbYesNo) = vbYes Then
            ' Opens the exported file with the program that the shell associates with .xml.
            System.Diagnostics.Process.Start(g_NomeFileFatturaElettronicaPADaEsportare)
        End If

    End Sub

    Public Sub Invia_Click(sender As Object, e As EventArgs) Handles Invia.Click
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        ' Sending needs the configured client code. An empty code stops the handler before any
        ' file is made.
        If g_CodiceClientezalvoVo = "" Then
            MsgBox("Attenzione, non sono state inserite le credenziali delle fatturazione elettronica nelle configurazioni!", vbCritical)
            Exit Sub
        End If

        TipoDiPulsanteCliccato = "Invio"


        If g_WebServiceInManutenzione = True Then
            MsgBox(g_DicituraManutenzioneWebService, vbExclamation)
            Exit Sub
        End If

        ' The client code is also checked against a block rule before anything is exported.
        If UtenteXPlainDaBloccare(g_CodiceClientezalvoVo) = True Then
            MsgBox("Utente non abilitato al servizio di invio delle fatture elettroniche!" & vbLf & vbCr & _
                   "Contattare X-Plain a info@assistenza.example", vbCritical)
            Exit Sub
        End If

        If Trim(Messaggi.Text) <> "" Then
            If MsgBox("Attenzione sono presenti errori nella fattura elettronica, procedere ugualmente?", vbYesNo + vbDefaultButton2 + vbQuestion) = vbNo Then
                Exit Sub
            End If
        End If

        If NumeroRiferimentiDocumenti.BackColor = NomeFileBlocco01.BackColor And DataRiferimentiDocumenti.BackColor = NomeFileBlocco01.BackColor And GrigliaRiferimentiDocumenti.RowCount = 0 Then
            If MsgBox("Attenzione, non sono stati inseriti i riferimenti del documento del fornitore, continuare ugualmente?", vbYesNo + vbDefaultButton2 + vbCritical + vbQuestion) = vbNo Then
                DataRiferimentiDocumenti.Focus()
                Exit Sub
            End If
        End If

        ' Signing, sending and archiving cannot be undone, so No is the default button. The file
        ' name is made only by EsportaFileXML below, so the document is named here.
        If MsgBox("Fattura elettronica: " & TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text & vbCrLf & vbCrLf & _
                  "Attenzione, operazione irreversibile!" & vbCrLf & vbCrLf & _
                  "Eseguire le seguenti operazioni?" & vbCrLf & _
                  "- Firma digitale" & vbCrLf & _
                  "- Invio allo Sdi" & vbCrLf & _
                  "- Conservazione", vbYesNo + vbDefaultButton2 + vbQuestion) = vbNo Then
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor

        ' The file is written to the temporary send folder, which EsportaFileXML empties first on
        ' the send path.
        EsportaFileXML(g_PercorsoCartella2CSolFileDaInviareTemp)

        'Invio del file XML con il servizio 2CSol
        If ErroreCreazioneXML = False Then InviaFatturaAlloSdi(g_NomeFileFatturaElettronicaPADaEsportare)

        Me.Cursor = Cursors.Default

        ' After a send attempt, the local status updater is started only if its executable sits
        ' beside the application and is not already running. This avoids two concurrent updates.
        ' Automatic notifications then restart their timer.
        If g_CodiceClientezalvoVo <> "" Then
            If File.Exists(My.Application.Info.DirectoryPath & "\AggiornaSituazioneLocaleFE.exe") = True Then
                If EseguibileInEsecuzione("AggiornaSituazioneLocaleFE.exe") = False Then

                    'Eseguo anche l'aggiornamento della situazione sul DB locale

                    'Esecuzione dell'eseguibile di aggiornamento
                    EseguiAggiornamentoFESuDBLocale()

                    'Vedo se le notifiche automatiche sono attive...
                    If F_PrimoAvvio.NotificheFEAutomatiche.Checked = True Then

                        'Se le notifiche sono attive allora attivo il timer
                        F_PrimoAvvio.TimerNotificheFE.Enabled = True
                        'Eseguo il timer
                        F_PrimoAvvio.TimerNotificheFE.Start()

                    End If

                End If
            End If
        End If

        'Forzo l'aggiornamento della situazione dei documenti
        F_PrimoAvvio.AggiornaSituazioneDocumentiInActivated = True

        'se si sta inviando e non esportiamo in XML allora è un invio normale
        If g_InviaEsportaFattura = "" Then
            ' This branch covers only a single send, where g_InviaEsportaFattura is empty. On
            ' success the outcome is logged and the form closes. On failure it stays open so the
            ' user can retry.
            If InvioFEAvvenutoConSuccesso = True Then
                'Invio avvenuto con successo
                If g_DisabilitaLogOperazioni = False Then
                    'Scrittura Log
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Invio XML del documento allo Sdi (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & ")", False)
                End If
                MsgBox("Invio effettuato con successo!", vbInformation)
                Me.Close()
            Else
                If g_DisabilitaLogOperazioni = False Then
                    'Scrittura Log
                    ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Tentativo non riuscito di invio XML del documento allo Sdi (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & ")", False)
                End If
                MsgBox("Invio non effettuato!", vbCritical)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Chooses or refreshes the transmission progressive, builds the file name and writes the XML
    ''' with the writer for the format. On export only, it also refreshes the stylesheet in the
    ''' target folder. The caller must set TipoDiPulsanteCliccato first, because every branch
    ''' depends on it.
    ''' </summary>
    Sub EsportaFileXML(ByVal PercorsoFileTMP As String)
        If TipoDiPulsanteCliccato = "Invio" Then
            ' Clears the remembered previous progressive and the temporary folder, so only this
            ' invoice's file is left there to send.
            ProgressivoPrecedente = ""

            'Elimino tutto il contenuto della cartella in cui verrà creato il file XML da inviare
            CancellaContenutoCartella(g_PercorsoCartella2CSolFileDaInviareTemp)
        End If

        ' On export, an existing progressive is kept and a new one is created only when the box is
        ' empty. Batch runs use the counter-based generator so that invoices in one batch get
        ' distinct values.
        If TipoDiPulsanteCliccato = "Esporta" Or g_InviaEsportaFattura = "Esporta" Then
            'Solo se il progressivo nuovo è vuoto allora se ne crea uno nuovo
            If Trim(ProgressivoInvioTrasmissione.Text) = "" Then
                If g_InviaEsportaFattura <> "" Then
                    ProgressivoInvioTrasmissione.Text = TrovaNuovoProgressivoFEPerInvioMultiplo()
                Else
                    ProgressivoInvioTrasmissione.Text = TrovaNuovoProgressivoFE()
                End If
                InserisciModificaCancellaProgressivo("Inserisci", ProgressivoInvioTrasmissione.Text, g_IndiceFatturaDaEsportareInviare, ProgressivoInvioTrasmissione.Text, TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text)
            End If
        End If


        ' On send, an empty box gets a new progressive. If the label shows an already-sent
        ' progressive, a fresh one replaces it and the old value is kept in ProgressivoPrecedente.
        ' Otherwise the current value is reused, and both paths record it with "Modifica".
        If TipoDiPulsanteCliccato = "Invio" Or g_InviaEsportaFattura = "Invia" Then
            If ProgressivoInvioTrasmissione.Text = "" Then
                ProgressivoInvioTrasmissione.Text = TrovaNuovoProgressivoFE()
                InserisciModificaCancellaProgressivo("Inserisci", ProgressivoInvioTrasmissione.Text, g_IndiceFatturaDaEsportareInviare, ProgressivoInvioTrasmissione.Text, TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text)
            Else
                'Se c'è il progressivo già inviato visualizzato allora sarà quello quello che è cambiato durante l'invio
                If LabelProgressivoInvioFEInviato.Text <> "" Then
                    ProgressivoInvioTrasmissione.Text = TrovaNuovoProgressivoFE()
                    ProgressivoPrecedente = Trim(LabelProgressivoInvioFEInviato.Text)
                    InserisciModificaCancellaProgressivo("Modifica", ProgressivoInvioTrasmissione.Text, g_IndiceFatturaDaEsportareInviare, ProgressivoInvioTrasmissione.Text, TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text)
                Else
                    ProgressivoPrecedente = ProgressivoInvioTrasmissione.Text
                    InserisciModificaCancellaProgressivo("Modifica", ProgressivoInvioTrasmissione.Text, g_IndiceFatturaDaEsportareInviare, ProgressivoInvioTrasmissione.Text, TipoDocumento.Text & " n° " & NumeroDocumento.Text & SerieDocumento.Text & " del " & DataDocumento.Text)
                End If
            End If
        End If

        'Reimposto il codice progressivo nell'apposita casella di testo
        NomeFileBlocco03.Text = ProgressivoInvioTrasmissione.Text

        ' Batch exports name the file after document type, number and series. All other cases join
        ' the three name blocks, so the progressive becomes part of the name. For example, "AB",
        ' "123" and "x9K" give "AB123_x9K.xml".
        If g_InviaEsportaFattura = "Esporta" Then
            g_NomeFileFatturaElettronicaPADaEsportare = TipoDocumento.Text & "_" & NumeroDocumento.Text & SerieDocumento.Text & ".xml"
        Else
            g_NomeFileFatturaElettronicaPADaEsportare = NomeFileBlocco01.Text & NomeFileBlocco02.Text & "_" & NomeFileBlocco03.Text & ".xml"
        End If
        g_NomeFileFatturaElettronicaPADaEsportare = PercorsoFileTMP & "\" & g_NomeFileFatturaElettronicaPADaEsportare

        ' FSM10 is written by the simplified-format writer. Every other format uses the standard
        ' writer.
        If FormatoTrasmissione.Text = "FSM10" Then
            EsportaXMLSemplificato(g_NomeFileFatturaElettronicaPADaEsportare)
        Else
            EsportaXML(g_NomeFileFatturaElettronicaPADaEsportare)
        End If

        If TipoDiPulsanteCliccato = "Esporta" Or g_InviaEsportaFattura = "Esporta" Then
            'Solo quando esporto allora imposto il nuovo foglio di stile appropriato
            'Imposto il foglio di stile in base al formato
            On Error Resume Next

            Select Case FormatoTrasmissione.Text
                Case "FPA12"
                    AggiornaCSSPerVisualizzazioneXML(IO.Path.GetDirectoryName(g_NomeFileFatturaElettronicaPADaEsportare), "FatturaPA")
                Case "FPR12"
                    AggiornaCSSPerVisualizzazioneXML(IO.Path.GetDirectoryName(g_NomeFileFatturaElettronicaPADaEsportare), "FatturaPR")
                Case "FSM10"
                    AggiornaCSSPerVisualizzazioneXML(IO.Path.GetDirectoryName(g_NomeFileFatturaElettronicaPADaEsportare), "FatturaSemplificata")
                ' Any unknown format gets the same stylesheet as FPR12.
                Case Else
                    AggiornaCSSPerVisualizzazioneXML(IO.Path.GetDirectoryName(g_NomeFileFatturaElettronicaPADaEsportare), "FatturaPR")
            End Select

            On Error GoTo 0
        End If
    End Sub

End Class
