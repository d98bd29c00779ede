' Lets the user narrow a list of items still to be fulfilled by date range (month and year,
' current month, or a calendar) and by a customer record looked up by index, code, VAT number or
' name. Every filter change ends in Aggiorna, which refreshes the grid. Customer lookups read the
' TabellaAnagrafiche table cached in DataSetGenericoDiAppoggio, not the database. Quantities typed
' in grid column 9 are then committed by Evadi: one batched MySQL update raises TotaleEvasi on
' each row, and each touched source document is reopened in F_Documenti, given the new quantity
' and saved. CreaDocumento runs Evadi first and then fills a new document in F_Documenti from the
' same grid rows.
Imports MySql.Data.MySqlClient
Imports BelneNix.FunzioniGenerali



Partial Public Class F_GestioneEvasi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Dal and Al as day/month/year text for the chosen month of Anno; for Aprile, Dal
    ''' becomes 01/04/ and Al 30/04/, each followed by the Anno text.
    ''' </summary>
    Private Sub Mese_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mese.SelectedIndexChanged

        ' With no year nothing is rewritten and no refresh happens.
        If Anno.Text = "" Then Exit Sub

        Select Case Mese.Text
            Case "Gennaio"
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/01/" & Anno.Text
            Case "Febbraio"
                Dal.Text = "01/02/" & Anno.Text
                ' February's last day comes from GiorniMese, which receives month 2 and the year
                ' text.
                Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
            Case "Marzo"
                Dal.Text = "01/03/" & Anno.Text
                Al.Text = "31/03/" & Anno.Text
            Case "Aprile"
                Dal.Text = "01/04/" & Anno.Text
                Al.Text = "30/04/" & Anno.Text
            Case "Maggio"
                Dal.Text = "01/05/" & Anno.Text
                Al.Text = "31/05/" & Anno.Text
            Case "Giugno"
                Dal.Text = "01/06/" & Anno.Text
                Al.Text = "30/06/" & Anno.Text
            Case "Luglio"
                Dal.Text = "01/07/" & Anno.Text
                Al.Text = "31/07/" & Anno.Text
            Case "Agosto"
                Dal.Text = "01/08/" & Anno.Text
                Al.Text = "31/08/" & Anno.Text
            Case "Settembre"
                Dal.Text = "01/09/" & Anno.Text
                Al.Text = "30/09/" & Anno.Text
            Case "Ottobre"
                Dal.Text = "01/10/" & Anno.Text
                Al.Text = "31/10/" & Anno.Text
            Case "Novembre"
                Dal.Text = "01/11/" & Anno.Text
                Al.Text = "30/11/" & Anno.Text
            Case "Dicembre"
                Dal.Text = "01/12/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            ' An empty month with a year set selects the whole year, 01/01 to 31/12.
            Case ""
                If Not Anno.Text = "" Then
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
                Else
                    Dal.Text = ""
                    Al.Text = ""
                End If
        End Select
        ' ResetDalAl sets this flag while it clears the fields, so clearing Mese does not trigger
        ' a refresh halfway through the reset.
        If CliccatoSuResetDate = False Then
            Aggiorna()
        End If

    End Sub
    Private Sub MeseCorrente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeseCorrente.Click

        ' The month number is not zero-padded here, so for March Dal reads 01/3/ followed by the
        ' year, unlike the padded form the Mese handler writes.
        Dal.Text = "01/" & Now.Month & "/" & Now.Year
        Al.Text = GiorniMese(Now.Month, Now.Year) & "/" & Now.Month & "/" & Now.Year
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        Aggiorna()

    End Sub

    ''' <summary>
    ''' Raises the flag before clearing so the Mese handler skips Aggiorna, then lowers it and
    ''' refreshes once with an empty range.
    ''' </summary>
    Private Sub ResetDalAl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDalAl.Click
        CliccatoSuResetDate = True
        Dal.Text = ""
        Al.Text = ""
        Mese.Text = ""
        Anno.Text = ""
        CliccatoSuResetDate = False
        Aggiorna()
    End Sub
    Private Sub Dal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dal.KeyPress

        ' Enter is consumed and focus stays in the box; the last line recomputes Handled so every
        ' other key still reaches the text.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Dal.Focus()
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub
    Private Sub Al_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Al.KeyPress

        If e.KeyChar = Chr(13) Then
            e.Handled = True
            Al.Focus()
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub
    ''' <summary>
    ''' An empty or zero IndiceAnagrafica means no customer is loaded, which the code lookup on
    ''' Enter depends on.
    ''' </summary>
    Sub PulisciCampiRagioneSociale()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        PartitaIva.Text = ""
    End Sub
    Private Sub CodiceAnagrafica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The code lookup runs only while no customer index is loaded; once one is, Enter here
            ' does nothing until the fields are reset.
            If Val(IndiceAnagrafica.Text) = 0 Then CaricaDatiAnagrafica("Codice")
            e.Handled = True
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub
    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress
        If e.KeyChar = Chr(13) Then
            Aggiorna()
        End If
    End Sub

    Private Sub RagioneSociale_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RagioneSociale.KeyUp
        ' Arrow keys are excluded so they can move through the list without it being rebuilt under
        ' the cursor.
        If Not e.KeyCode = Keys.Up And Not e.KeyCode = Keys.Down Then
            CaricaComboRagioneSociale()
        End If
    End Sub

    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged

        ' IndiceAnagrafica holds the indexes in the same order as the names, so the selected
        ' name's position gives its index. Any error, such as a position of -1 after the lists are
        ' cleared, is skipped, and the lookup still runs on the current IndiceAnagrafica text.
        On Error Resume Next
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
        CaricaDatiAnagrafica("Indice")
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Rebuilds both lists in step; the caret position and selection length are saved and restored
    ''' so clearing the items does not disturb the text being typed.
    ''' </summary>
    Sub CaricaComboRagioneSociale()
        Dim Inizio As Long
        Dim Lunghezza As Long
        Inizio = RagioneSociale.SelectionStart
        Lunghezza = RagioneSociale.SelectionLength
        IndiceAnagrafica.Items.Clear()
        RagioneSociale.Items.Clear()
        RagioneSociale.SelectionStart = Inizio
        RagioneSociale.SelectionLength = Lunghezza
        Dim MyRowArray() As DataRow
        ' Takes every row with Indice above 0, sorted by name; the typed text is not used as a
        ' filter.
        MyRowArray = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")
        If MyRowArray.Count > 0 Then
            For Each mRow In MyRowArray
                IndiceAnagrafica.Items.Add(mRow("Indice"))
                RagioneSociale.Items.Add(mRow("RagioneSociale").ToString)
            Next
        End If

    End Sub
    ''' <summary>
    ''' CaricaDa picks the key column. The first matching row fills all four customer fields; with
    ''' no match the fields keep what was typed. Aggiorna runs in every case.
    ''' </summary>
    Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        Select Case CaricaDa
            Case "Indice"
                Dim myRowArray() As DataRow
                ' Val turns empty or non-numeric text into 0, so the filter becomes Indice = 0.
                myRowArray = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                If myRowArray.Count > 0 Then
                    For Each mRow In myRowArray
                        IndiceAnagrafica.Text = mRow("Indice")
                        CodiceAnagrafica.Text = mRow("Codice").ToString
                        RagioneSociale.Text = mRow("RagioneSociale").ToString
                        PartitaIva.Text = mRow("PartitaIva").ToString
                        Exit For
                    Next
                End If
            Case "Codice"
                Dim myRowArray() As DataRow
                myRowArray = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                If myRowArray.Count > 0 Then
                    For Each mRow In myRowArray
                        IndiceAnagrafica.Text = mRow("Indice")
                        CodiceAnagrafica.Text = mRow("Codice").ToString
                        RagioneSociale.Text = mRow("RagioneSociale").ToString
                        PartitaIva.Text = mRow("PartitaIva").ToString
                        Exit For
                    Next
                End If
            Case "PartitaIva"
                Dim myRowArray() As DataRow
                ' Matches the number either as typed or with IT in front, so typing 123 finds a
                ' stored 123 or IT123; the field then shows the stored form.
                myRowArray = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "' or PartitaIva = 'IT" & ConvertiInStringa(PartitaIva.Text) & "'")
                If myRowArray.Count > 0 Then
                    For Each mRow In myRowArray
                        IndiceAnagrafica.Text = mRow("Indice")
                        CodiceAnagrafica.Text = mRow("Codice").ToString
                        RagioneSociale.Text = mRow("RagioneSociale").ToString
                        PartitaIva.Text = mRow("PartitaIva").ToString
                        Exit For
                    Next
                End If
        End Select
        Aggiorna()
    End Sub
    Private Sub ResetRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRagioneSociale.Click
        PulisciCampiRagioneSociale()
        Aggiorna()
    End Sub
    Private Sub PartitaIva_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PartitaIva.KeyPress
        If e.KeyChar = Chr(13) Then
            If PartitaIva.Text <> "" Then
                ' Loads only when CercaAnagraficaDa finds the number exactly as typed, without the
                ' IT variant.
                If CercaAnagraficaDa("PartitaIva") Then CaricaDatiAnagrafica("PartitaIva")
            End If
            e.Handled = True
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub
    Private Sub PartitaIva_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PartitaIva.KeyUp
        ' Runs on every key release, so the record loads as soon as the typed text matches
        ' exactly, and again on each later key while it still matches.
        If PartitaIva.Text <> "" Then
            If CercaAnagraficaDa("PartitaIva") Then CaricaDatiAnagrafica("PartitaIva")
        End If
    End Sub
    ''' <summary>
    ''' Only the PartitaIva key is handled; any other value returns False. The match is exact, so a
    ''' number stored only with the IT prefix is not found here.
    ''' </summary>
    Function CercaAnagraficaDa(ByVal CercaDa As String) As Boolean
        CercaAnagraficaDa = False
        Dim MyRowArray() As DataRow

        Select Case CercaDa
            Case "PartitaIva"
                MyRowArray = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "'")

                If MyRowArray.Count > 0 Then
                    CercaAnagraficaDa = True
                End If
        End Select
    End Function
    Function AlmenoUnaRigaEvasa() As Boolean
        AlmenoUnaRigaEvasa = False
        ' Returns True at the first row whose column 9 shows any text; the value itself is not
        ' checked.
        For Riga = 0 To GrigliaEvasioneArticoli.RowCount - 1
            If GrigliaEvasioneArticoli.Rows(Riga).Cells(9).FormattedValue <> "" Then
                AlmenoUnaRigaEvasa = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Doc uses slots 1 to 200. Column 1 holds the document code from grid column 0, column 2 the
    ''' article from column 4, and column 3 the quantity as text. An empty code marks a free slot.
    ''' </summary>
    Public Sub Evadi()
        Dim Comando As MySqlCommand = New MySqlCommand
        Dim Ritorno As String
        Dim Riga As Integer
        Dim QtaARimanenza As Double
        Dim QtaEvasa As Double
        Dim Doc(200, 3) As String
        Dim SonoPresenti As Boolean
        Me.Cursor = Cursors.WaitCursor
        Me.Enabled = False
        For Riga = 1 To 200
            Doc(Riga, 1) = ""
            Doc(Riga, 2) = ""
            Doc(Riga, 3) = ""
        Next

        'rimetto rosso, poiche' con il pulsante "LEGGO ANAGRAFICA" si mette verde.
        SonoPresenti = False
        Semaforo("Rosso")
        Ritorno = ""

        'aggiorno righe documento vendita in evasione
        For Riga = 0 To GrigliaEvasioneArticoli.RowCount - 1
            QtaARimanenza = 0
            QtaEvasa = 0
            SonoPresenti = False
            ' The new total is the quantity already fulfilled (column 10) plus the quantity
            ' entered (column 9); 3 already fulfilled plus 5 entered writes 8.
            If GrigliaEvasioneArticoli.Rows(Riga).Cells(9).FormattedValue <> "" Then
                QtaARimanenza = ConvertiInNumeroPerDB(GrigliaEvasioneArticoli.Rows(Riga).Cells(9).FormattedValue)
                QtaEvasa = ConvertiInNumeroPerDB(GrigliaEvasioneArticoli.Rows(Riga).Cells(10).FormattedValue)

                g_Comando = "UPDATE TabellaRighe SET "
                ' Str always writes a dot as the decimal separator, with a leading space for
                ' positive values, so 8.5 goes into the SQL as " 8.5" whatever the locale.
                g_Comando = g_Comando & "TotaleEvasi =  " & Str(QtaEvasa + QtaARimanenza) & " "
                g_Comando = g_Comando & "WHERE Indice = " & Val(GrigliaEvasioneArticoli.Rows(Riga).Cells(1).FormattedValue) & " "
                ' The statements are joined with semicolons and sent later as a single command.
                Ritorno = Ritorno & g_Comando & ";"

                'non ci siano doppioni nello stesso documento carico
                For ControllaRepetita = 1 To 200
                    ' Only the first fulfilled row of each document code takes a slot; later rows
                    ' with the same code are not stored, though their UPDATE is still queued.
                    If Doc(ControllaRepetita, 1) = GrigliaEvasioneArticoli.Rows(Riga).Cells(0).FormattedValue Then
                        SonoPresenti = True
                        Exit For
                    End If
                Next

                If SonoPresenti = False Then
                    ' The row goes into the first free slot; once all 200 are taken, further
                    ' documents get no slot.
                    For ControllaVuoti = 1 To 200
                        If Doc(ControllaVuoti, 1) = "" Then
                            Doc(ControllaVuoti, 1) = GrigliaEvasioneArticoli.Rows(Riga).Cells(0).FormattedValue        ' codice doc
                            Doc(ControllaVuoti, 2) = GrigliaEvasioneArticoli.Rows(Riga).Cells(4).FormattedValue        ' articolo
                            Doc(ControllaVuoti, 3) = QtaEvasa + QtaARimanenza                                           ' quantita carico
                            Exit For
                        End If
                    Next
                End If
            End If
        Next

        ' No statement is sent when no row had a quantity.
        If Not Ritorno = "" Then
            Comando.CommandText = Ritorno
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

        Semaforo("Verde")

        Me.Cursor = Cursors.WaitCursor
        ' The bar advances once per slot, empty or not, so it always ends at 200.
        ProgressBarMenu.Maximum = 200
        ProgressBarMenu.Value = 0

        'Verifico se il formDocumenti e' gia' aperto, in quel caso lo chiudo e lo riapro meglio!
        If VerificaFormAperto("F_Documenti") = True Then
            F_Documenti.Close()
        End If
        ' The flag is set before F_Documenti is shown and is not reset in this method.
        g_FormDocumentiApertoDaEvadi = True
        F_Documenti.WindowState = FormWindowState.Minimized
        F_Documenti.Show()
        F_Documenti.WindowState = FormWindowState.Minimized


        'Carico nuovo documento
        For NuoviDoc = 1 To 200
            If Not Doc(NuoviDoc, 1) = "" Then
                ' Each recorded document is loaded by setting its index and calling
                ' CaricaDocumento. Its rows whose article in column 0 matches get the total in
                ' column 19, and then it is saved.
                F_Documenti.NuovoDocumento_Click("", AcceptButton)
                F_Documenti.Indice.Text = Val(Doc(NuoviDoc, 1))
                F_Documenti.CaricaDocumento()

                'analizzo tutte le righe del documento e aggiungo sulla riga articolo giusto la quantita' evasa totale
                For Riga = 0 To (F_Documenti.Righe.RowCount - 2)

                    If F_Documenti.Righe.Rows(Riga).Cells(0).FormattedValue = Doc(NuoviDoc, 2) Then
                        F_Documenti.Righe.Rows(Riga).Cells(19).Value = Doc(NuoviDoc, 3)
                    End If

                Next
                ' The flag is raised only around the save, so the confirmation message is skipped
                ' for these automatic saves alone.
                g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = True
                F_Documenti.SalvaDocumento_Click("", AcceptButton)
                g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ProgressBarMenu.Refresh()
        Next


        F_Documenti.Close()
        TimerProgressBar.Start()
        Me.Enabled = True
        ' Writes a log entry unless logging is disabled.
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Evasione articoli", False)
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub EvadiArticoli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EvadiArticoli.Click
        GrigliaEvasioneArticoli.ClearSelection()
        ' A read-only license type blocks the procedure before any check or question.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If


        If AlmenoUnaRigaEvasa() = False Then
            MsgBox("Nessun articolo evaso, impossibile eseguire l'operazione!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Evadere le quantità degli articoli inserite?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        Else
            ' Aggiorna runs after Evadi so the grid shows the new totals before the success
            ' message.
            Evadi()
            Aggiorna()
            MsgBox("Procedura eseguita correttamente!", MsgBoxStyle.Information)


        End If

    End Sub
    ''' <summary>
    ''' The checks run in order: at least one fulfilled row, a document type chosen, the license,
    ''' then confirmation. Evadi then commits the quantities before the new document is built.
    ''' </summary>
    Private Sub CreaDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreaDocumento.Click
        GrigliaEvasioneArticoli.ClearSelection()
        'controllo se ho almeno una riga evasa di una qta>0
        If AlmenoUnaRigaEvasa() = False Then
            MsgBox("Nessun articolo evaso, impossibile eseguire l'operazione!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If Doc.Text = "" Then
            MsgBox("Selezionare il tipo di documento da creare!", MsgBoxStyle.Critical)
            Doc.Focus()
            Exit Sub
        End If
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Evadere le quantità degli articoli inserite e creare il documento: """ & Doc.Text & """ ?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        Evadi()

        Me.Cursor = Cursors.WaitCursor

        'carico il documento di vendita come passaggio da ddt a fattura.
        AggiornaInActivate = True
        F_Documenti.Close()
        F_Documenti.Show()
        F_Documenti.CodiceDocumento.Text = CodiceDocumento.Text
        ' After the code text is set, the document-type combo is moved to the same position as the
        ' code combo.
        F_Documenti.Doc.SelectedIndex = F_Documenti.CodiceDocumento.SelectedIndex
        ' The customer is carried over only when a code is present and a customer index is loaded.
        If Trim(CodiceAnagrafica.Text) <> "" And Val(IndiceAnagrafica.Text) > 0 Then
            F_Documenti.CodiceAnagrafica.Text = Trim(CodiceAnagrafica.Text)
            F_Documenti.CaricaDatiAnagrafica("Codice")
        End If

        For Riga = 0 To GrigliaEvasioneArticoli.RowCount - 1

            If Not GrigliaEvasioneArticoli.Rows(Riga).Cells(9).FormattedValue = "" Then


                F_Documenti.Righe.Rows.Add()
                ' The article goes into the row just added, at index RowCount - 2, and the same
                ' index is used for the values below.
                F_Documenti.InserisciArticoloInRiga(GrigliaEvasioneArticoli.Rows(Riga).Cells(4).FormattedValue, (F_Documenti.Righe.RowCount - 2), "Articolo")


                ' Column 3 receives the entered quantity with g_DecimaliQta decimals. Column 10
                ' receives the row total from TotaleRiga. Totals are recalculated after each row.
                F_Documenti.Righe(3, F_Documenti.Righe.RowCount - 2).Value = FormatNumber(ConvertiInNumeroPerDB(GrigliaEvasioneArticoli.Rows(Riga).Cells(9).FormattedValue), g_DecimaliQta)
                F_Documenti.Righe(10, F_Documenti.Righe.RowCount - 2).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)
                F_Documenti.CalcolaTotali()
            End If



        Next
        F_Documenti.Righe.ClearSelection()
        F_Documenti.KeyPreview = False
        Me.Cursor = Cursors.Default


    End Sub
    Private Sub LabelDal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDal.Click
        On Error Resume Next
        ' The calendar opens with the current Dal as its date; if it returns an empty selection,
        ' Dal is left as it was. The grid refreshes either way.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata
        Aggiorna()
        Dal.Focus()
        On Error GoTo 0
    End Sub
End Class
