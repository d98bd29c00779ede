' Manages the documents form's due-date check, document deletion, new-document reset and printing,
' all keyed on the record number held in Indice.Text. The due-date check compares the database
' rows with the GrigliaScadenze grid: first by count, then by date and amount, row by row, in date
' order. Deletion first gathers the due-date keys, then runs one multi-statement DELETE batch on
' ConnessioneDB and a separate attachment delete on ConnessioneDB_FILE, then clears the form. Both
' print handlers save a modified document first and set g_ReportStampa from DaTerzi and
' FormatoStampa. The Modificato flag is shared by all of these and is reset at the end of each
' flow that clears the form.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True as soon as any difference is found; otherwise it returns False. A difference is
    ''' a different row count, or a different date or amount at the same position. For example, 3
    ''' stored rows against a grid RowCount of 2 returns True without reading any row.
    ''' </summary>
    Public Function TrovateScadenzeDifferenti() As Boolean
        Dim MySqlQueryNumScadenze As New MySql.Data.MySqlClient.MySqlCommand
        Dim NumeroScadenzeEsistenti As Integer
        Dim MioCreaCreditoDebito As String
        Dim Rs_NumScadenze As MySqlDataReader
        Dim IndiceRiga As Integer
        Dim NumeroScadenzeGriglia As Integer
        Dim TrovateDifferenze As Boolean = False

        ' The mode is read once. A value other than the three handled in the Select Case skips the
        ' amount test, so then only dates are compared.
        MioCreaCreditoDebito = CreaCreditoDebito.Text

        NumeroScadenzeGriglia = GrigliaScadenze.RowCount

        ' Val turns empty or non-numeric text into a number: "" gives 0 and "12abc" gives 12, so
        ' the query always gets a numeric key.
        g_Comando = "Select count(*) as NumeroRecordTrovati from TabellaScadenze" & _
                    " where IndiceDocumentoAssociato = " & CStr(Val(Indice.Text)) & " "
        MySqlQueryNumScadenze.CommandText = g_Comando
        MySqlQueryNumScadenze.Connection = ConnessioneDB
        Rs_NumScadenze = MySqlQueryNumScadenze.ExecuteReader()
        ' count(*) returns one row. If the value is NULL, NumeroScadenzeEsistenti keeps its
        ' default of 0.
        If Rs_NumScadenze.HasRows Then
            Rs_NumScadenze.Read()
            If Not IsDBNull(Rs_NumScadenze("NumeroRecordTrovati")) Then
                NumeroScadenzeEsistenti = CType(Rs_NumScadenze("NumeroRecordTrovati"), Integer)
            End If
        End If

        ' On a count mismatch the reader is closed before the jump, so the label is never reached
        ' with it still open on the shared connection.
        If NumeroScadenzeEsistenti <> NumeroScadenzeGriglia Then
            TrovateDifferenze = True
            Rs_NumScadenze.Close()
            GoTo NessunControlloPossibile
        End If

        Rs_NumScadenze.Close()

        IndiceRiga = 0

        ' The ordering by Data pairs reader row N with grid row N. The grid must therefore also be
        ' in ascending date order for matching data to pass.
        g_Comando = "Select Data, Avere, Dare from TabellaScadenze" & _
                    " where IndiceDocumentoAssociato = " & CStr(Val(Indice.Text)) & " order by Data "
        MySqlQueryNumScadenze.CommandText = g_Comando
        MySqlQueryNumScadenze.Connection = ConnessioneDB
        Rs_NumScadenze = MySqlQueryNumScadenze.ExecuteReader()
        If Rs_NumScadenze.HasRows Then
            Do While Rs_NumScadenze.Read()

                ' Both sides go through DateValue, which drops any time part. Two texts for the
                ' same day, such as one with and one without a time, therefore compare equal.
                If DateValue(CType(Rs_NumScadenze("Data"), String)) <> DateValue(CType(GrigliaScadenze.Rows(IndiceRiga).Cells(0).FormattedValue, String)) Then
                    TrovateDifferenze = True
                    Rs_NumScadenze.Close()
                    GoTo NessunControlloPossibile
                End If

                ' "Credito" checks the Avere column. "Debito" and "DebitoCredito" both check Dare.
                ' The grid amount is always taken from column 1, and both values pass through
                ' ConvertiInNumero so the comparison is numeric.
                Select Case MioCreaCreditoDebito
                    Case "Credito"
                        If ConvertiInNumero(Rs_NumScadenze("Avere").ToString()) <> ConvertiInNumero(GrigliaScadenze.Rows(IndiceRiga).Cells(1).FormattedValue) Then
                            TrovateDifferenze = True
                            Rs_NumScadenze.Close()
                            GoTo NessunControlloPossibile
                        End If
                    Case "Debito"
                        If ConvertiInNumero(Rs_NumScadenze("Dare").ToString()) <> ConvertiInNumero(GrigliaScadenze.Rows(IndiceRiga).Cells(1).FormattedValue) Then
                            TrovateDifferenze = True
                            Rs_NumScadenze.Close()
                            GoTo NessunControlloPossibile
                        End If
                    Case "DebitoCredito"
                        If ConvertiInNumero(Rs_NumScadenze("Dare").ToString()) <> ConvertiInNumero(GrigliaScadenze.Rows(IndiceRiga).Cells(1).FormattedValue) Then
                            TrovateDifferenze = True
                            Rs_NumScadenze.Close()
                            GoTo NessunControlloPossibile
                        End If
                End Select


                ' IndiceRiga moves in step with the reader. Because the counts were already equal,
                ' it stays within the grid rows.
                IndiceRiga = IndiceRiga + 1
            Loop
            Rs_NumScadenze.Close()
        Else
            Rs_NumScadenze.Close()
        End If

' Every early exit closes the reader before jumping here. The normal path closes it in the If/Else
' above.
NessunControlloPossibile:

        Return TrovateDifferenze

    End Function

    ''' <summary>
    ''' Permanently deletes the loaded document and every linked record after two confirmations,
    ''' then clears the form for a new entry.
    ''' </summary>
    Private Sub CancellaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaDocumento.Click
        Dim MySqlQueryC_Doc As New MySql.Data.MySqlClient.MySqlCommand
        Dim Stringa As String = ""
        Dim Rs_CancellaDocumento As MySqlDataReader
        Dim IndiceScanALBarcode As Integer

        ' An index of 0 means no saved document is loaded. That includes empty text, because
        ' Val("") is 0.
        If Val(Indice.Text) = 0 Then
            MsgBox("Nessun documento da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' This licence value blocks deletion before any prompt or database work.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' DefaultButton2 makes Cancel the default button, so pressing Enter does not start the
        ' deletion.
        If MsgBox("Attenzione questa operazione cancellerà definitivamente il documento: " & TipoDocumento.Text & " N° " & NumeroDocumento.Text & SerieDocumento.Text, MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Cancel Then Exit Sub

        If MsgBox("Cancellare il documento: " & TipoDocumento.Text & " N° " & NumeroDocumento.Text & SerieDocumento.Text & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        BackgroundWorker1.CancelAsync()
        BackgroundWorker1.RunWorkerAsync()

        ' Semaforo("Rosso") here is paired with Semaforo("Verde") after the deletion and logging.
        Semaforo("Rosso")

        ' Payments and prima nota entries are linked to each due date's own Indice, not to the
        ' document. Those keys must be read now, because the batch below deletes the
        ' TabellaScadenze rows they come from.
        g_Comando = "Select Indice from TabellaScadenze" & _
        " where IndiceDocumentoAssociato = " & CStr(Val(Indice.Text)) & " "
        MySqlQueryC_Doc.CommandText = g_Comando
        MySqlQueryC_Doc.Connection = ConnessioneDB
        Rs_CancellaDocumento = MySqlQueryC_Doc.ExecuteReader()
        If Rs_CancellaDocumento.HasRows Then
            Do While Rs_CancellaDocumento.Read()
                ' Each due date adds two DELETE statements to Stringa, so a document with 3 due
                ' dates contributes 6 statements ahead of the document-level ones.
                Stringa = Stringa & "DELETE from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & Rs_CancellaDocumento("Indice") & "; "
                Stringa = Stringa & "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & Rs_CancellaDocumento("Indice") & ";"
            Loop
        End If
        Rs_CancellaDocumento.Close()

        ' All document-level deletes are added to the same semicolon-separated batch. The due-date
        ' rows themselves come near the end, after the statements that depend on their keys.
        Stringa = Stringa & "DELETE from TabellaDocumenti where indice = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaIvaDelDocumento where IndiceDocumento = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaRighe where IndiceDocumento = " & CStr(Val(Indice.Text)) & "; "
        ' Stock movements are matched on both the document index and CodiceDocumento, not on the
        ' index alone.
        Stringa = Stringa & "DELETE from TabellaMovimentiArticoli where IndiceDocumento = " & CStr(Val(Indice.Text)) & " and CodiceDocumento = '" & ConvertiInStringa(CodiceDocumento.Text) & "';"
        Stringa = Stringa & "DELETE from TabellaScadenzeDocumenti where IndiceDocumento = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaRiba where IndiceDocumento = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaPrimaNota where IndiceAssociatoDocumento = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaScadenze where IndiceDocumentoAssociato = " & CStr(Val(Indice.Text)) & ";"
        Stringa = Stringa & "DELETE from TabellaLiquidazioneIva where IndiceDocumento = " & CStr(Val(Indice.Text)) & ";"
        Stringa = Stringa & "DELETE from TabellaMovimentiAgenti where IndiceDocumento = " & CStr(Val(Indice.Text)) & ";"
        Stringa = Stringa & "DELETE from TabellaRiferimentiDocumenti where IndiceDocumentoAssociato = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaDatiAggiuntiviPA where IndiceDocumento = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaAssociataDatiAggiuntiviPA where IndiceDocumento = " & CStr(Val(Indice.Text)) & "; "
        Stringa = Stringa & "DELETE from TabellaAltriDatiRigheDocumento where IndiceAssociatoDocumento = " & CStr(Val(Indice.Text)) & "; "

        MySqlQueryC_Doc.CommandText = Stringa
        MySqlQueryC_Doc.Connection = ConnessioneDB
        ' The whole batch goes to the server in a single ExecuteNonQuery call on the main
        ' connection.
        MySqlQueryC_Doc.ExecuteNonQuery()

        MySqlQueryC_Doc.Dispose()

        ' Attachments are stored through ConnessioneDB_FILE. The Tipo = 'Documenti' filter keeps
        ' attachments of other record kinds that share the same IndiceAssociato.
        Stringa = "DELETE from TabellaAllegati where IndiceAssociato = " & CStr(Val(Indice.Text)) & " and Tipo = 'Documenti';"

        MySqlQueryC_Doc.CommandText = Stringa
        MySqlQueryC_Doc.Connection = ConnessioneDB_FILE
        MySqlQueryC_Doc.ExecuteNonQuery()

        MySqlQueryC_Doc.Dispose()

        ' Stock realignment runs only when articles are flagged. The order is: mark the articles,
        ' realign each warehouse code in TabellaMagazzini, then clear the marks.
        If DataTableArticoliDaImpostareComeDaRiallinare.Rows.Count > 0 Then
            ImpostaArticoliDaRiallineare("")

            For IndiceScanALBarcode = 0 To DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows.Count - 1
                RiallineaGiacenzeGruppoArticoli(DataSetGenericoDiAppoggio.Tables("TabellaMagazzini").Rows(IndiceScanALBarcode).Item("Codice").ToString)
            Next

            ImpostaArticoliDaRiallineareComeNonDaRiallineare()
        End If

        Application.DoEvents()

        ' A log entry with the document type, number, series and date is written unless logging is
        ' disabled.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, CType(Date.Now, String), "Cancellazione documento (" & TipoDocumento.Text & " N° " & NumeroDocumento.Text & " " & SerieDocumento.Text & " del " & DataDocumento.Text & ")", False)
        End If

        Semaforo("Verde")

        ' The flag is True only during this PulisciCampi call, so the number and date fields
        ' survive this reset. It goes back to False so that other callers of PulisciCampi clear
        ' those fields.
        NonPulireNumeroDocumentoEDataDocumento = True

        PulisciCampi()

        NonPulireNumeroDocumentoEDataDocumento = False

        ' For self-invoices the party data is proposed automatically and the buttons that open or
        ' reset the party record are disabled.
        If TipologiaParametriDocumento.Text = "Autofattura" Then
            ProponiAnagraficaPerAutoFattura()
            ApriSchedaAnagrafica.Enabled = False
            ResetCampiAnagrafica.Enabled = False
        Else
            ApriSchedaAnagrafica.Enabled = True
            ResetCampiAnagrafica.Enabled = True
        End If

        ' Removing TabPageRiferimenti and adding it back moves it to the end, after the payment
        ' page has been removed. Any error while reading or setting SelectedTab is ignored by the
        ' On Error block.
        If TipologiaParametriDocumento.Text = "Autofattura" Then
            TabBancaPagamento.TabPages.Remove(TabPagePagamento)
            TabBancaPagamento.TabPages.Remove(TabPageRiferimenti)
            TabBancaPagamento.TabPages.Add(TabPageRiferimenti)
            TabPageRiferimenti.Text = " Documento di Riferimento del Fornitore "
            On Error Resume Next
            If TabBancaPagamento.SelectedTab.Name <> "TabPageRiferimenti" Then TabBancaPagamento.SelectedTab = TabPageRiferimenti
            On Error GoTo 0
        End If

        Application.DoEvents()

        ' A new party code is proposed only when the option is on and the document is not a
        ' self-invoice.
        If g_ProponiCodiceAnagraficaAutomaticamente = True Then
            If TipologiaParametriDocumento.Text <> "Autofattura" Then
                CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
            End If
        End If

        ' Modificato is cleared so the emptied form does not count as unsaved. The other flags ask
        ' F_PrimoAvvio to refresh its dashboard and document views when it is next activated.
        Modificato = False

        DocumentoModificato = True
        F_PrimoAvvio.AggiornaSituazioneDashboardInActivated = True
        F_PrimoAvvio.AggiornaSituazioneDocumentiInActivated = True

        Me.Cursor = Cursors.Default

        ' Focus goes to the VAT number or fiscal code field of the simplified-invoice box, with
        ' the caret at the end of the text, or else to RagioneSociale.
        If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then
            If PredefinitoPartitaIva.Checked = True Then
                PartitaIvaFatturaSemplificata.Focus()
                PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
            Else
                CodiceFiscaleFatturaSemplificata.Focus()
                CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
            End If
        Else
            RagioneSociale.Focus()
        End If

        ' With the confirmation option off, ChiudiComunicazioneDatabaseWeb is called; with it on,
        ' the F_MsgBox dialog is shown instead.
        If g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False Then
            ChiudiComunicazioneDatabaseWeb()
        Else
            F_MsgBox.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Resets the form for a new document. Unsaved changes are first passed to VerificaModificato,
    ''' and a False result cancels the reset.
    ''' </summary>
    Public Sub NuovoDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoDocumento.Click
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        ' ModelloX is set from ModelloDocumento before PulisciCampi, so it is already correct for
        ' the code that follows.
        If ModelloDocumento.Text = "Semplificato" Then
            ModelloX.Checked = True
        Else
            ModelloX.Checked = False
        End If

        PulisciCampi()

        ' After clearing, the default warehouse, a proposed number and fresh totals are filled in,
        ' in that order.
        CodiceMagazzino.Text = g_CodiceMagazzino

        ProponiNumeroDocumento()

        CalcolaTotali()

        If TipologiaParametriDocumento.Text = "Autofattura" Then
            ProponiAnagraficaPerAutoFattura()
            ApriSchedaAnagrafica.Enabled = False
            ResetCampiAnagrafica.Enabled = False
        Else
            ApriSchedaAnagrafica.Enabled = True
            ResetCampiAnagrafica.Enabled = True
        End If

        If TipologiaParametriDocumento.Text = "Autofattura" Then
            TabBancaPagamento.TabPages.Remove(TabPagePagamento)
            TabBancaPagamento.TabPages.Remove(TabPageRiferimenti)
            TabBancaPagamento.TabPages.Add(TabPageRiferimenti)
            TabPageRiferimenti.Text = " Documento di Riferimento del Fornitore "
            On Error Resume Next
            If TabBancaPagamento.SelectedTab.Name <> "TabPageRiferimenti" Then TabBancaPagamento.SelectedTab = TabPageRiferimenti
            On Error GoTo 0
        End If

        If g_ProponiCodiceAnagraficaAutomaticamente = True Then
            If TipologiaParametriDocumento.Text <> "Autofattura" Then
                CodiceAnagrafica.Text = CalcolaCodiceAnagrafica()
            End If
        End If

        CaricaTipoAnagraficaPredefinita()

        ' Due-date entry is locked or unlocked to match the ScadenzeAutomatiche checkbox.
        If ScadenzeAutomatiche.Checked = True Then
            BloccaSbloccaScadenzeManualiAutomatiche("Automatica")
        Else
            BloccaSbloccaScadenzeManualiAutomatiche("Manuale")
        End If

        ' When no document is loaded (index 0), focus goes to the first party field that needs
        ' input. Otherwise it goes to the document number.
        If Val(Indice.Text) = 0 Then
            If GroupBoxIntestatarioFatturaSemplificata.Visible = True Then
                If PredefinitoPartitaIva.Checked = True Then
                    PartitaIvaFatturaSemplificata.Focus()
                    PartitaIvaFatturaSemplificata.SelectionStart = PartitaIvaFatturaSemplificata.Text.Length
                Else
                    CodiceFiscaleFatturaSemplificata.Focus()
                    CodiceFiscaleFatturaSemplificata.SelectionStart = CodiceFiscaleFatturaSemplificata.Text.Length
                End If
            Else
                If CodiceAnagrafica.Text <> "" Then
                    If UtentePrivato.Checked = True Then
                        Cognome.Focus()
                    Else
                        RagioneSociale.Focus()
                    End If
                Else
                    CodiceAnagrafica.Focus()
                End If
            End If
        Else
            NumeroDocumento.Focus()
        End If

        InfoRighe.Text = ""

        ' Modificato is reset last, so the field changes made above do not leave the form marked
        ' as unsaved.
        Modificato = False

    End Sub

    ''' <summary>
    ''' Sends the document to the preview form. If it was modified, it is saved first without the
    ''' confirmation message.
    ''' </summary>
    Private Sub StampaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaDocumento.Click
        ' Any runtime error jumps to MsgErrore, which shows Err.Description and ends the handler.
        On Error GoTo MsgErrore

        VisualizzaAnteprima.Checked = False
        Application.DoEvents()

        If Modificato = True Then
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            ' NoMSGConfermaOperazione is set to True only for the duration of the save call, so
            ' other saves still show their message.
            NoMSGConfermaOperazione = True
            SalvaDocumento_Click("", AcceptButton)
            NoMSGConfermaOperazione = False
        End If

        ' A row count of 1 or less is treated as an empty body and blocks printing. The simplified
        ' model is exempt from this check.
        If Righe.RowCount <= 1 And Not ModelloX.Checked Then
            MsgBox("Attenzione, per poter stampare valorizzare almeno una riga nel corpo del documento!", MsgBoxStyle.Information)
            Righe.Focus()
            Exit Sub
        End If

        ' DaTerzi takes priority over the format choice. A FormatoStampa text that matches no case
        ' leaves g_ReportStampa at its previous value.
        If DaTerzi.Checked = True Then
            g_ReportStampa = "StampaDocumentoInEntrata"
        Else
            Select Case FormatoStampa.Text
                Case "A4 - Completo"
                    If Not ModelloX.Checked Then
                        g_ReportStampa = "StampaDocumento"
                    Else
                        g_ReportStampa = "StampaSemplificato"
                    End If
                Case "A5 - Semplificato doppio"
                    g_ReportStampa = "StampaDocumentoA5Doppio"
                Case "A5 - Semplificato"
                    g_ReportStampa = "StampaDocumentoA5Singolo"
            End Select
        End If

        ' The conditions to append are read from a setting whose key ends with the current
        ' document code.
        g_NomeCondizioniDaAllegare = LeggiVarString("F_OpzioniStampaDocumento_CondizioniDaAllegare_" & CodiceDocumento.Text)

        ' ConnessioneDBL is opened only for the simplified model, and stays open through
        ' PreparaStampaRTF and the preview, until the Close below.
        If ModelloX.Checked Then
            ConnessioneDBL.Open()
            PreparaStampaRTF()
        End If

        Me.Cursor = Cursors.WaitCursor
        ' The preview form is shown only after g_ReportStampa and g_NomeCondizioniDaAllegare have
        ' been set.
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

        If ModelloX.Checked Then
            ConnessioneDBL.Close()
        End If

        Exit Sub
MsgErrore:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Prints without a preview. It runs the chosen report into Viewer1 and sends it to the
    ''' printer, with the same save and empty-body checks as the preview handler.
    ''' </summary>
    Public Sub StampaDirettaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaDirettaDocumento.Click

        On Error GoTo MsgErrore

        VisualizzaAnteprima.Checked = False
        Application.DoEvents()

        If Modificato = True Then
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.Critical) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            NoMSGConfermaOperazione = True
            SalvaDocumento_Click("", AcceptButton)
            NoMSGConfermaOperazione = False
        End If

        If Righe.RowCount <= 1 And Not ModelloX.Checked Then
            MsgBox("Attenzione, per poter stampare valorizzare almeno una riga nel corpo del documento!", MsgBoxStyle.Information)
            Righe.Focus()
            Exit Sub
        End If

        g_NomeCondizioniDaAllegare = LeggiVarString("F_OpzioniStampaDocumento_CondizioniDaAllegare_" & CodiceDocumento.Text)

        ' Here the RTF preparation happens before any report is run, and the connection stays open
        ' until all reports have finished.
        If ModelloX.Checked Then
            ConnessioneDBL.Open()
            PreparaStampaRTF()
        End If

        If DaTerzi.Checked = True Then
            g_ReportStampa = "StampaDocumentoInEntrata"
            Dim ReportStampaDocumentoInEntrata As New StampaDocumentoInEntrata
            ReportStampaDocumentoInEntrata.Run()
            Viewer1.Document = ReportStampaDocumentoInEntrata.Document

        Else
            Select Case FormatoStampa.Text
                Case "A4 - Completo"
                    If Not ModelloX.Checked Then
                        g_ReportStampa = "StampaDocumento"
                    Else
                        g_ReportStampa = "StampaSemplificato"
                    End If

                    ' When conditions are set, both reports are run and the condition pages are
                    ' appended after the document pages. For example, 2 document pages and 1
                    ' condition page print as 3 pages.
                    If g_NomeCondizioniDaAllegare <> "" Then
                        Dim ReportStampaDocumento As New StampaDocumento
                        ReportStampaDocumento.Run()

                        Dim ReportStampaCondizioniAllegate As New StampaCondizioniAllegate
                        ReportStampaCondizioniAllegate.Run()

                        ' This local Indice hides the form's Indice control inside this block.
                        Dim Indice As Integer

                        For Indice = 0 To ReportStampaCondizioniAllegate.Document.Pages.Count - 1
                            ReportStampaDocumento.Document.Pages.Add(ReportStampaCondizioniAllegate.Document.Pages(Indice))
                        Next Indice

                        Viewer1.Document = ReportStampaDocumento.Document
                    Else
                        Dim ReportStampaDocumento As New StampaDocumento
                        ReportStampaDocumento.Run()
                        Viewer1.Document = ReportStampaDocumento.Document
                    End If

                Case "A5 - Semplificato doppio"
                    g_ReportStampa = "StampaDocumentoA5Doppio"
                    Dim ReportStampaDocumentoA5Doppio As New StampaDocumentoA5Doppio
                    ReportStampaDocumentoA5Doppio.Run()
                    Viewer1.Document = ReportStampaDocumentoA5Doppio.Document
                Case "A5 - Semplificato"
                    g_ReportStampa = "StampaDocumentoA5Singolo"
                    Dim ReportStampaDocumentoA5Singolo As New StampaDocumentoA5Singolo
                    ReportStampaDocumentoA5Singolo.Run()
                    Viewer1.Document = ReportStampaDocumentoA5Singolo.Document
            End Select
        End If

        If ModelloX.Checked Then
            ConnessioneDBL.Close()
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The copy count comes from g_NumeroCopieStampaDocumento converted to Short. The printer
        ' name is replaced only when a preferred printer is configured.
        Viewer1.Document.Printer.PrinterSettings.Copies = CType(g_NumeroCopieStampaDocumento, Short)

        If g_StampantePredefinita <> "" Then
            Viewer1.Document.Printer.PrinterSettings.PrinterName = g_StampantePredefinita
        End If

        Viewer1.Document.Print()

        Me.Cursor = Cursors.Default

        Exit Sub
MsgErrore:
        MsgBox(Err.Description)
    End Sub

End Class
