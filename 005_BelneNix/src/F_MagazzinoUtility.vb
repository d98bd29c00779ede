' Provides bulk maintenance tools for the warehouse articles currently shown in F_Magazzino's
' grid. One tool replaces one VAT code with another. The other two rebuild one price list from
' another, with a percentage mark-up or a percentage discount. Each button handler checks the
' inputs, asks for confirmation, walks every grid row while advancing the progress bar and counter
' label, and collects one UPDATE per matching article into a single semicolon-separated batch.
' That batch runs once on ConnessioneDB, followed by AllineaPrezziPerCloud, Semaforo, the optional
' log and F_MsgBox. A completed run sets EseguitaUnaFunzione, which FormClosing turns into the
' shared g_AggiornaF_MagazzinoInActivated flag.
Imports MySql.Data.MySqlClient

Public Class F_MagazzinoUtility
    '---------------------------------------------------------------------------------
    ' Gestione delle maschere
    '---------------------------------------------------------------------------------
    Private EseguitaUnaFunzione As Boolean

    ''' <summary>
    ''' Raises the shared flag only when a bulk operation finished while the form was open.
    ''' EseguitaUnaFunzione is reset in Load and set only at the end of a completed operation.
    ''' Closing the form after only browsing, cancelling a confirmation or failing a validation
    ''' leaves the shared flag as it was.
    ''' </summary>
    Private Sub F_MagazzinoUtility_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If EseguitaUnaFunzione Then
            g_AggiornaF_MagazzinoInActivated = True
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form on every load. It applies the shared icon when g_IconaFormImposta is set
    ''' and clears the run flag, so work from an earlier opening does not trigger a refresh. It then
    ''' refills both VAT lists and empties every input field.
    ''' </summary>
    Private Sub F_MagazzinoUtility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '---------------------------------------------------------------------------------
        ' Legge le impostazioni della maschera 
        '---------------------------------------------------------------------------------
        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        '---------------------------------------------------------------------------------
        ' Carica i codici iva
        '---------------------------------------------------------------------------------
        EseguitaUnaFunzione = False
        ' The list reload blanks the two VAT texts itself. The explicit resets below still
        ' guarantee empty inputs even if one of the reload's lines was skipped by its error
        ' handling.
        CaricaIvaArrivoEPartenza()
        '---------------------------------------------------------------------------------
        ' Azzera i campi
        '---------------------------------------------------------------------------------
        ListinoArrivo.Text = ""
        ListinoPartenza.Text = ""
        CodiceIvaArrivo.Text = ""
        CodiceIvaPartenza.Text = ""
        PercentualeVariazione.Text = ""
        ValoreVariazione.Text = ""
    End Sub
    '---------------------------------------------------------------------------------
    ' Carica i codici iva nelle liste di partenza e di arrivo
    '---------------------------------------------------------------------------------
    Sub CaricaIvaArrivoEPartenza()
        Dim I As Integer
        '----------------------------------------------------
        On Error Resume Next
        CodiceIvaPartenza.Text = ""
        CodiceIvaPartenza.Items.Clear()
        ' The blank first item lets a list stay unset. ModificaIva_Click refuses to run when
        ' either code is empty.
        CodiceIvaPartenza.Items.Add("")
        CodiceIvaArrivo.Text = ""
        CodiceIvaArrivo.Items.Clear()
        CodiceIvaArrivo.Items.Add("")
        ' The upper bound is Rows.Count - 1, so an empty table runs the loop zero times and leaves
        ' only the blank entries.
        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            CodiceIvaPartenza.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
            CodiceIvaArrivo.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(I).Item("Codice"))
        Next I
        ' Switches error skipping off again for the rest of this routine.
        On Error GoTo 0
    End Sub
    '---------------------------------------------------------------------------------
    ' Modifica Iva
    '---------------------------------------------------------------------------------
    Private Sub ModificaIva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaIva.Click
        Dim MyComando As New MySqlCommand
        Dim Contatore As Integer
        Dim MyComandoUPDATE As String
        Dim I As Integer
        '------------------------------------------------------------------------------
        If CodiceIvaPartenza.Text = CodiceIvaArrivo.Text Then
            MsgBox("Attenzione, i due campi ""Codice Iva"" non possono essere uguali!", vbCritical)
            Exit Sub
        End If
        If CodiceIvaPartenza.Text = "" Or CodiceIvaArrivo.Text = "" Then
            MsgBox("Attenzione, valorizzare i due campi iva!", vbCritical)
            Exit Sub
        End If
        ' Chr(10) & Chr(13) moves the rest of the message to a new line. Answering No leaves
        ' everything untouched; only Yes continues to the batch.
        If MsgBox("ATTENZIONE COMANDO IRREVERSIBILE!" & Chr(10) & Chr(13) & _
                  "Questa operazione imposterà a tutti gli articoli del magazzino con codice iva: " & CodiceIvaPartenza.Text & _
                  " il codice iva: " & CodiceIvaArrivo.Text & ", continuare?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton3) = MsgBoxResult.No Then Exit Sub
        Contatore = 0
        ' The form is disabled while the batch is built and run, so no input reaches it during the
        ' operation. It is enabled again only at the end of a completed run.
        Cursor = Cursors.WaitCursor
        Me.Enabled = False
        ' The bar's maximum equals the grid row count, and the loop adds one per row. With 250
        ' rows, for example, the bar reaches 250 exactly on the last row.
        ProgressBar.Maximum = F_Magazzino.Griglia.RowCount()
        ProgressBar.Value = 0
        LabelContatore.Text = "1 di " & F_Magazzino.Griglia.RowCount
        MyComandoUPDATE = ""
        ' Semaforo is called with "Rosso" before the statements are built and with "Verde" after
        ' the batch, bracketing the database changes.
        Semaforo("Rosso")

        For I = 0 To F_Magazzino.Griglia.RowCount - 1
            ' FormattedValue is the text displayed in the cell, so the comparison uses what the
            ' grid shows in column 9. Trimming both sides makes "22 " match "22".
            If Trim(F_Magazzino.Griglia.Rows(I).Cells(9).FormattedValue) = Trim(CodiceIvaPartenza.Text) Then
                g_Comando = "UPDATE TabellaArticoli SET  "
                ' Only the code is placed between quotes, after passing through ConvertiInStringa.
                g_Comando = g_Comando & "CodiceIva = '" & ConvertiInStringa(CodiceIvaArrivo.Text) & "', "
                ' TrovaValoreCodiceIva is called again for every matching row, and its result is
                ' inserted without quotes as a numeric literal.
                g_Comando = g_Comando & "ValoreIva = " & TrovaValoreCodiceIva(CodiceIvaArrivo.Text) & " "
                ' Val turns the Indice shown in column 0 into a number. A cell whose text does not
                ' start with digits gives 0.
                g_Comando = g_Comando & "WHERE Indice = " & Val(F_Magazzino.Griglia.Rows(I).Cells(0).FormattedValue)
                ' Each statement gets a trailing semicolon so the whole set can run as one
                ' multi-statement command. Nothing reaches the database until the loop has
                ' finished, so the grid is read completely before any change is made.
                MyComandoUPDATE = MyComandoUPDATE & g_Comando & ";"
            End If
            ' I + 1 turns the zero-based index into a one-based counter, for example "3 di 250" on
            ' the third row. Refresh repaints the label and bar at once, because the loop keeps
            ' the UI thread busy and no normal repaint happens until it ends.
            LabelContatore.Text = I + 1 & " di " & F_Magazzino.Griglia.RowCount
            LabelContatore.Refresh()
            ProgressBar.Value = ProgressBar.Value + 1
            ProgressBar.Refresh()
        Next I
        ' Clears the counter and empties the bar before the database work starts.
        LabelContatore.Text = ""
        ProgressBar.Value = 0
        '--------------------------------------------------------
        If MyComandoUPDATE <> "" Then
            ' A single ExecuteNonQuery sends every collected UPDATE together on the shared
            ' ConnessioneDB. The command is disposed only after that call returns.
            MyComando.CommandText = MyComandoUPDATE
            MyComando.Connection = ConnessioneDB
            MyComando.ExecuteNonQuery()
            MyComando.Dispose()
            ' AllineaPrezziPerCloud runs only after a batch has actually been executed.
            AllineaPrezziPerCloud()
        End If
        Semaforo("Verde")
        '--------------------------------------------------------------------------------
        ' Log operazioni
        '--------------------------------------------------------------------------------
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Modifica codice iva articoli visualizzati (Codice di partenza: " & CodiceIvaPartenza.Text & " - Codice di arrivo: " & CodiceIvaArrivo.Text & ") di riordino articoli di magazzino", False)
        End If
        '---------------------------------------------------------------------------------
        ' Riabilita la maschera
        '---------------------------------------------------------------------------------
        EseguitaUnaFunzione = True
        Me.Enabled = True
        Cursor = Cursors.Default
        '--------------------------------------------------------------------------------
        ' Visual il risultato in msgbox
        '--------------------------------------------------------------------------------
        F_MsgBox.Show()
    End Sub
    '---------------------------------------------------------------------------------
    ' Gestione tastiera
    '---------------------------------------------------------------------------------
    Private Sub PercentualeVariazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PercentualeVariazione.KeyPress
        ' A typed period (character 46) is replaced by a comma (character 44). The percentage can
        ' then be entered with either key and always shows a comma as decimal separator; every
        ' other key passes through unchanged.
        Select Case Asc(e.KeyChar)
            Case 46
                e.KeyChar = Chr(44)
        End Select
    End Sub
    '---------------------------------------------------------------------------------
    Private Sub ValoreVariazione_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ValoreVariazione.KeyPress
        ' Same period-to-comma swap as in the percentage field, here for the fixed amount.
        Select Case Asc(e.KeyChar)
            Case 46
                e.KeyChar = Chr(44)
        End Select
    End Sub
    '---------------------------------------------------------------------------------
    ' Ricarica Listino
    '---------------------------------------------------------------------------------
    Private Sub RicaricaListino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicaricaListino.Click
        Dim MyComando As New MySqlCommand
        Dim Contatore As Integer
        Dim ColonnaPartenza1 As String
        Dim ColonnaPartenza2 As String
        Dim ColonnaPartenza4 As String
        Dim ColonnaPartenza5 As String
        Dim ColonnaArrivo1 As String
        Dim ColonnaArrivo2 As String
        Dim ColonnaArrivo3 As String
        Dim ColonnaArrivoDescrizione As String
        Dim MyComandoUPDATE As String
        Dim Listino_Acquisto_Vendita_1_2 As String
        Dim Listino_Acquisto_Vendita_1_2_Partenza As String
        Dim row As DataRow
        '------------------------------------------------------------------------------
        If ListinoPartenza.Text = "" Or ListinoArrivo.Text = "" Then
            MsgBox("Attenzione, selezionare il listino di partenza e quello di arrivo!", vbCritical)
            Exit Sub
        End If
        ' Only the amount belonging to the selected mode is checked. In percentage mode a zero
        ' percentage stops the run; in value mode a zero amount stops it.
        If VariazioneInPercentuale.Checked = True Then
            If ConvertiInNumero(PercentualeVariazione.Text) = 0 Then
                MsgBox("Attenzione, impostare la percentuale da ricaricare!", vbCritical)
                Exit Sub
            End If
        End If
        If VariazioneInValore.Checked = True Then
            If ConvertiInNumero(ValoreVariazione.Text) = 0 Then
                MsgBox("Attenzione, impostare il valore da ricaricare!", vbCritical)
                Exit Sub
            End If
        End If
        ' The confirmation wording follows the selected mode. It echoes back the percentage or the
        ' euro amount exactly as typed, together with both list names.
        If VariazioneInPercentuale.Checked = True Then
            If MsgBox("ATTENZIONE COMANDO IRREVERSIBILE!" & Chr(10) & Chr(13) & _
                  "Questa operazione imposterà nel listino " & Me.ListinoArrivo.Text & " il prezzo del listino " & Me.ListinoPartenza.Text & " ricaricato del " & Me.PercentualeVariazione.Text & " %, continuare?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("ATTENZIONE COMANDO IRREVERSIBILE!" & Chr(10) & Chr(13) & _
                  "Questa operazione imposterà nel listino " & Me.ListinoArrivo.Text & " il prezzo del listino " & Me.ListinoPartenza.Text & " ricaricato di " & Me.ValoreVariazione.Text & " €, continuare?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        '------------------------------------------------------------------------------
        ColonnaArrivo1 = ""
        ColonnaPartenza1 = ""
        ColonnaArrivo2 = ""
        ColonnaArrivo3 = ""
        ColonnaPartenza2 = ""
        ColonnaPartenza4 = ""
        ColonnaPartenza5 = ""
        ColonnaArrivoDescrizione = ""
        '-----------------------------------------------------
        ' Imposta i campi sconto per la tabella del listino arrivo
        '-----------------------------------------------------
        If ListinoArrivo.Text = "Acquisto" Then
            ColonnaArrivo1 = "PrezzoAcquisto"
            ColonnaArrivo2 = "Sconto1Acquisto"
            ColonnaArrivo3 = "Sconto2Acquisto"
            ColonnaArrivoDescrizione = "ScontoAcquistoTEXT"
        End If
        If ListinoArrivo.Text = "Vendita 1" Then
            ColonnaArrivo1 = "PrezzoVendita1"
            ColonnaArrivo2 = "Sconto1Vendita1"
            ColonnaArrivo3 = "Sconto2Vendita1"
            ColonnaArrivoDescrizione = "ScontoVendita1TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 2" Then
            ColonnaArrivo1 = "PrezzoVendita2"
            ColonnaArrivo2 = "Sconto1Vendita2"
            ColonnaArrivo3 = "Sconto2Vendita2"
            ColonnaArrivoDescrizione = "ScontoVendita2TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 3" Then
            ColonnaArrivo1 = "PrezzoVendita3"
            ColonnaArrivo2 = "Sconto1Vendita3"
            ColonnaArrivo3 = "Sconto2Vendita3"
            ColonnaArrivoDescrizione = "ScontoVendita3TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 4" Then
            ColonnaArrivo1 = "PrezzoVendita4"
            ColonnaArrivo2 = "Sconto1Vendita4"
            ColonnaArrivo3 = "Sconto2Vendita4"
            ColonnaArrivoDescrizione = "ScontoVendita4TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 5" Then
            ColonnaArrivo1 = "PrezzoVendita5"
            ColonnaArrivo2 = "Sconto1Vendita5"
            ColonnaArrivo3 = "Sconto2Vendita5"
            ColonnaArrivoDescrizione = "ScontoVendita5TEXT"
        End If
        '-----------------------------------------------------
        ' Imposta i campi sconto per la tabella del listino partenza
        '-----------------------------------------------------
        If ListinoPartenza.Text = "Acquisto" Then
            ColonnaPartenza1 = "PrezzoAcquisto"
            ColonnaPartenza2 = "Sconto1Acquisto"
            ColonnaPartenza4 = "Sconto2Acquisto"
            ColonnaPartenza5 = "ScontoAcquistoTEXT"
        End If
        If ListinoPartenza.Text = "Vendita 1" Then
            ColonnaPartenza1 = "PrezzoVendita1"
            ColonnaPartenza2 = "Sconto1Vendita1"
            ColonnaPartenza4 = "Sconto2Vendita1"
            ColonnaPartenza5 = "ScontoVendita1TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 2" Then
            ColonnaPartenza1 = "PrezzoVendita2"
            ColonnaPartenza2 = "Sconto1Vendita2"
            ColonnaPartenza4 = "Sconto2Vendita2"
            ColonnaPartenza5 = "ScontoVendita2TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 3" Then
            ColonnaPartenza1 = "PrezzoVendita3"
            ColonnaPartenza2 = "Sconto1Vendita3"
            ColonnaPartenza4 = "Sconto2Vendita3"
            ColonnaPartenza5 = "ScontoVendita3TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 4" Then
            ColonnaPartenza1 = "PrezzoVendita4"
            ColonnaPartenza2 = "Sconto1Vendita4"
            ColonnaPartenza4 = "Sconto2Vendita4"
            ColonnaPartenza5 = "ScontoVendita4TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 5" Then
            ColonnaPartenza1 = "PrezzoVendita5"
            ColonnaPartenza2 = "Sconto1Vendita5"
            ColonnaPartenza4 = "Sconto2Vendita5"
            ColonnaPartenza5 = "ScontoVendita5TEXT"
        End If
        '------------------------------------------------------------------------------
        Cursor = Cursors.WaitCursor
        Me.Enabled = False
        ProgressBar.Maximum = F_Magazzino.Griglia.RowCount()
        ProgressBar.Value = 0
        LabelContatore.Text = "1 di " & F_Magazzino.Griglia.RowCount
        MyComandoUPDATE = ""
        Semaforo("Rosso")
        '----------------------------------------------------------------
        For Contatore = 0 To F_Magazzino.Griglia.RowCount - 1

            ' Looks up the article in the in-memory TabellaArticoli by the Indice shown in grid
            ' column 0. A grid row with no matching DataRow produces no statement but still
            ' advances the progress.
            Dim rows As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue))
            If rows.Count > 0 Then
                '--------------------------------------------------------------------------------------------
                ' ricalcola i prezzi accompagnati dalle diciture della politica di sconto del destinatario
                '--------------------------------------------------------------------------------------------
                ' Carica la prima riga contenente i dati
                '----------------------------------------------------
                For Each row In rows
                    '--------------------------------------------------------
                    ' sceglie il prezzo con o senza iva secondo il predefinito di ciascun listino
                    '--------------------------------------------------------
                    Listino_Acquisto_Vendita_1_2 = ""
                    Listino_Acquisto_Vendita_1_2_Partenza = ""
                    ' For the source list, a Predefinito flag of 1 selects the plain price column;
                    ' any other value selects its IvaInclusa counterpart. For example, source
                    ' Vendita 1 with PredefinitoVendita1 = 0 reads PrezzoVendita1IvaInclusa.
                    Select Case ColonnaPartenza1
                        Case "PrezzoAcquisto"
                            If row("PredefinitoAcquisto") = 1 Then
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoAcquisto"
                            Else
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoAcquistoIvaInclusa"
                            End If
                        Case "PrezzoVendita1"
                            If row("PredefinitoVendita1") = 1 Then
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita1"
                            Else
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita1IvaInclusa"
                            End If
                        Case "PrezzoVendita2"
                            If row("PredefinitoVendita2") = 1 Then
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita2"
                            Else
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita2IvaInclusa"
                            End If
                        Case "PrezzoVendita3"
                            If row("PredefinitoVendita3") = 1 Then
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita3"
                            Else
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita3IvaInclusa"
                            End If
                        Case "PrezzoVendita4"
                            If row("PredefinitoVendita4") = 1 Then
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita4"
                            Else
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita4IvaInclusa"
                            End If
                        Case "PrezzoVendita5"
                            If row("PredefinitoVendita5") = 1 Then
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita5"
                            Else
                                Listino_Acquisto_Vendita_1_2_Partenza = "PrezzoVendita5IvaInclusa"
                            End If
                    End Select
                    ' The same choice is made for the destination list, using this article's flag
                    ' for that list. An article whose flags differ between the two lists therefore
                    ' copies between a plain column and an IvaInclusa column.
                    Select Case ColonnaArrivo1
                        Case "PrezzoAcquisto"
                            If row("PredefinitoAcquisto") = 1 Then
                                Listino_Acquisto_Vendita_1_2 = "PrezzoAcquisto"
                            Else
                                Listino_Acquisto_Vendita_1_2 = "PrezzoAcquistoIvaInclusa"
                            End If
                        Case "PrezzoVendita1"
                            If row("PredefinitoVendita1") = 1 Then
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita1"
                            Else
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita1IvaInclusa"
                            End If
                        Case "PrezzoVendita2"
                            If row("PredefinitoVendita2") = 1 Then
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita2"
                            Else
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita2IvaInclusa"
                            End If
                        Case "PrezzoVendita3"
                            If row("PredefinitoVendita3") = 1 Then
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita3"
                            Else
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita3IvaInclusa"
                            End If
                        Case "PrezzoVendita4"
                            If row("PredefinitoVendita4") = 1 Then
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita4"
                            Else
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita4IvaInclusa"
                            End If
                        Case "PrezzoVendita5"
                            If row("PredefinitoVendita5") = 1 Then
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita5"
                            Else
                                Listino_Acquisto_Vendita_1_2 = "PrezzoVendita5IvaInclusa"
                            End If
                    End Select
                    '-------------------------------------------------------------
                    If Not IsDBNull(row(Listino_Acquisto_Vendita_1_2_Partenza)) Then
                        g_Comando = "UPDATE TabellaArticoli SET "
                        ' New price = source + source / 100 × percentage. For example, 50 with 20
                        ' gives 50 + 0.5 × 20 = 60. Str always writes a period as decimal
                        ' separator, as SQL literals need whatever the regional settings, and puts
                        ' a leading space before positive numbers, giving " 60".
                        g_Comando = g_Comando & "" & Listino_Acquisto_Vendita_1_2 & " = " & Str(row(Listino_Acquisto_Vendita_1_2_Partenza) + (row(Listino_Acquisto_Vendita_1_2_Partenza) / 100 * ConvertiInNumero(Me.PercentualeVariazione.Text))) & ", "
                        g_Comando = g_Comando & "" & ColonnaArrivo2 & " = " & Str(row(ColonnaPartenza2)) & ", "
                        g_Comando = g_Comando & "" & ColonnaArrivo3 & " = " & Str(row(ColonnaPartenza4)) & ", "
                        ' The parameter name is built from Parameters.Count before the parameter
                        ' is added, so each statement gets its own index. The first statement uses
                        ' @Descrizione0; the count then becomes 1, so the next uses @Descrizione1.
                        ' Swapping this line with the AddWithValue below would break the pairing
                        ' between SQL text and parameters.
                        g_Comando = g_Comando & "" & ColonnaArrivoDescrizione & " = @Descrizione" & MyComando.Parameters.Count & " "
                        ' Appending "" turns a DBNull description into an empty string before it
                        ' is bound. The text itself travels as a parameter, not inside the SQL.
                        MyComando.Parameters.AddWithValue("@Descrizione" & MyComando.Parameters.Count, row(ColonnaPartenza5) & "")
                        ' Uses the same Val(Indice) as the lookup above, so the UPDATE targets the
                        ' article whose values were read.
                        g_Comando = g_Comando & "WHERE indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue) & ""
                        MyComandoUPDATE = MyComandoUPDATE & g_Comando & ";"
                    Else
                        g_Comando = "UPDATE TabellaArticoli SET "
                        g_Comando = g_Comando & "" & Listino_Acquisto_Vendita_1_2 & " = NULL, "
                        g_Comando = g_Comando & "" & ColonnaArrivo2 & " = " & Str(row(ColonnaPartenza2)) & ", "
                        g_Comando = g_Comando & "" & ColonnaArrivo3 & " = " & Str(row(ColonnaPartenza4)) & ", "
                        g_Comando = g_Comando & "" & ColonnaArrivoDescrizione & " = @Descrizione" & MyComando.Parameters.Count & " "
                        MyComando.Parameters.AddWithValue("@Descrizione" & MyComando.Parameters.Count, row(ColonnaPartenza5) & "")
                        g_Comando = g_Comando & "WHERE indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue) & " "
                        MyComandoUPDATE = MyComandoUPDATE & g_Comando & ";"
                    End If
                    Exit For
                Next row
            End If

            ' The counter and bar advance for every grid row, whether or not it produced a
            ' statement.
            LabelContatore.Text = Contatore + 1 & " di " & F_Magazzino.Griglia.RowCount
            LabelContatore.Refresh()
            ProgressBar.Value = ProgressBar.Value + 1
            ProgressBar.Refresh()
        Next Contatore
        LabelContatore.Text = ""
        ProgressBar.Value = 0
        '--------------------------------------------------------
        If MyComandoUPDATE <> "" Then
            MyComando.CommandText = MyComandoUPDATE
            MyComando.Connection = ConnessioneDB
            ' If execution raises an error, the lines after it in this routine are not reached.
            MyComando.ExecuteNonQuery()
            MyComando.Dispose()
            AllineaPrezziPerCloud()
        End If
        Semaforo("Verde")
        '--------------------------------------------------------------------------------
        ' Log operazioni
        '--------------------------------------------------------------------------------
        If g_DisabilitaLogOperazioni = False Then
            ' The log records the percentage text whichever mode was selected, along with both
            ' list names.
            ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Ricarica listino (Listino partenza: " & ListinoPartenza.Text & " - Listino arrivo: " & ListinoArrivo.Text & " - Percentuale ricarico: " & PercentualeVariazione.Text & ")", False)
        End If
        '---------------------------------------------------------------------------------
        ' Riabilita la maschera
        '---------------------------------------------------------------------------------
        EseguitaUnaFunzione = True
        Me.Enabled = True
        Cursor = Cursors.Default
        '--------------------------------------------------------------------------------
        ' Visual il risultato in msgbox
        '--------------------------------------------------------------------------------
        F_MsgBox.Show()
    End Sub
    '---------------------------------------------------------------------------------
    ' Sconta Listino
    '---------------------------------------------------------------------------------
    Private Sub ScontaListino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScontaListino.Click
        Dim MyComando As New MySqlCommand
        Dim Contatore As Integer
        Dim ColonnaPartenza1 As String
        Dim ColonnaPartenza2 As String
        Dim ColonnaPartenza4 As String
        Dim ColonnaPartenza5 As String
        Dim ColonnaArrivo1 As String
        Dim ColonnaArrivo2 As String
        Dim ColonnaArrivo3 As String
        Dim ColonnaArrivoDescrizione As String
        Dim MyComandoUPDATE As String
        Dim row As DataRow
        '------------------------------------------------------------------------------
        If Me.ListinoPartenza.Text = "" Or Me.ListinoArrivo.Text = "" Then
            MsgBox("Attenzione, selezionare il listino di partenza e quello di arrivo!", vbCritical)
            Exit Sub
        End If
        If VariazioneInPercentuale.Checked = True Then
            If ConvertiInNumero(PercentualeVariazione.Text) = 0 Then
                MsgBox("Attenzione, impostare la percentuale da scontare!", vbCritical)
                Exit Sub
            End If
        End If
        If VariazioneInValore.Checked = True Then
            If ConvertiInNumero(ValoreVariazione.Text) = 0 Then
                MsgBox("Attenzione, impostare il valore da sottrarre!", vbCritical)
                Exit Sub
            End If
        End If
        ' The confirmation echoes the percentage or the amount to subtract, depending on the
        ' selected mode.
        If VariazioneInPercentuale.Checked = True Then
            If MsgBox("ATTENZIONE COMANDO IRREVERSIBILE!" & Chr(10) & Chr(13) & _
                  "Questa operazione imposterà nel listino " & Me.ListinoArrivo.Text & " il prezzo del listino " & Me.ListinoPartenza.Text & " scontato del " & Me.PercentualeVariazione.Text & " %, continuare?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        Else
            If MsgBox("ATTENZIONE COMANDO IRREVERSIBILE!" & Chr(10) & Chr(13) & _
                  "Questa operazione imposterà nel listino " & Me.ListinoArrivo.Text & " il prezzo del listino " & Me.ListinoPartenza.Text & " sottratto di " & Me.ValoreVariazione.Text & " €, continuare?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If
        '------------------------------------------------------------------------------
        ColonnaArrivo1 = ""
        ColonnaPartenza1 = ""
        ColonnaArrivo2 = ""
        ColonnaArrivo3 = ""
        ColonnaPartenza2 = ""
        ColonnaPartenza4 = ""
        ColonnaPartenza5 = ""
        ColonnaArrivoDescrizione = ""
        '-----------------------------------------------------
        ' Imposta i campi sconto per la tabella del listino arrivo
        '-----------------------------------------------------
        If ListinoArrivo.Text = "Acquisto" Then
            ColonnaArrivo1 = "PrezzoAcquisto"
            ColonnaArrivo2 = "Sconto1Acquisto"
            ColonnaArrivo3 = "Sconto2Acquisto"
            ColonnaArrivoDescrizione = "ScontoAcquistoTEXT"
        End If
        If ListinoArrivo.Text = "Vendita 1" Then
            ColonnaArrivo1 = "PrezzoVendita1"
            ColonnaArrivo2 = "Sconto1Vendita1"
            ColonnaArrivo3 = "Sconto2Vendita1"
            ColonnaArrivoDescrizione = "ScontoVendita1TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 2" Then
            ColonnaArrivo1 = "PrezzoVendita2"
            ColonnaArrivo2 = "Sconto1Vendita2"
            ColonnaArrivo3 = "Sconto2Vendita2"
            ColonnaArrivoDescrizione = "ScontoVendita2TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 3" Then
            ColonnaArrivo1 = "PrezzoVendita3"
            ColonnaArrivo2 = "Sconto1Vendita3"
            ColonnaArrivo3 = "Sconto2Vendita3"
            ColonnaArrivoDescrizione = "ScontoVendita3TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 4" Then
            ColonnaArrivo1 = "PrezzoVendita4"
            ColonnaArrivo2 = "Sconto1Vendita4"
            ColonnaArrivo3 = "Sconto2Vendita4"
            ColonnaArrivoDescrizione = "ScontoVendita4TEXT"
        End If
        If ListinoArrivo.Text = "Vendita 5" Then
            ColonnaArrivo1 = "PrezzoVendita5"
            ColonnaArrivo2 = "Sconto1Vendita5"
            ColonnaArrivo3 = "Sconto2Vendita5"
            ColonnaArrivoDescrizione = "ScontoVendita5TEXT"
        End If
        '-----------------------------------------------------
        ' Imposta i campi sconto per la tabella del listino partenza
        '-----------------------------------------------------
        If ListinoPartenza.Text = "Acquisto" Then
            ColonnaPartenza1 = "PrezzoAcquisto"
            ColonnaPartenza2 = "Sconto1Acquisto"
            ColonnaPartenza4 = "Sconto2Acquisto"
            ColonnaPartenza5 = "ScontoAcquistoTEXT"
        End If
        If ListinoPartenza.Text = "Vendita 1" Then
            ColonnaPartenza1 = "PrezzoVendita1"
            ColonnaPartenza2 = "Sconto1Vendita1"
            ColonnaPartenza4 = "Sconto2Vendita1"
            ColonnaPartenza5 = "ScontoVendita1TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 2" Then
            ColonnaPartenza1 = "PrezzoVendita2"
            ColonnaPartenza2 = "Sconto1Vendita2"
            ColonnaPartenza4 = "Sconto2Vendita2"
            ColonnaPartenza5 = "ScontoVendita2TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 3" Then
            ColonnaPartenza1 = "PrezzoVendita3"
            ColonnaPartenza2 = "Sconto1Vendita3"
            ColonnaPartenza4 = "Sconto2Vendita3"
            ColonnaPartenza5 = "ScontoVendita3TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 4" Then
            ColonnaPartenza1 = "PrezzoVendita4"
            ColonnaPartenza2 = "Sconto1Vendita4"
            ColonnaPartenza4 = "Sconto2Vendita4"
            ColonnaPartenza5 = "ScontoVendita4TEXT"
        End If
        If ListinoPartenza.Text = "Vendita 5" Then
            ColonnaPartenza1 = "PrezzoVendita5"
            ColonnaPartenza2 = "Sconto1Vendita5"
            ColonnaPartenza4 = "Sconto2Vendita5"
            ColonnaPartenza5 = "ScontoVendita5TEXT"
        End If
        '------------------------------------------------------------------------------
        Cursor = Cursors.WaitCursor
        Me.Enabled = False
        ProgressBar.Maximum = F_Magazzino.Griglia.RowCount()
        ProgressBar.Value = 0
        LabelContatore.Text = "1 di " & F_Magazzino.Griglia.RowCount
        MyComandoUPDATE = ""
        Semaforo("Rosso")

        For Contatore = 0 To F_Magazzino.Griglia.RowCount - 1
            '----------------------------------------------------------------------------------------------
            ' Controlla se esiste il record
            '----------------------------------------------------------------------------------------------
            Dim rows As DataRow() = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("Indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue))
            If rows.Count > 0 Then
                For Each row In rows
                    ' A NULL source price sets the destination price to NULL. The discounts and
                    ' description are still copied.
                    If Not IsDBNull(row(ColonnaPartenza1)) Then
                        ' A discount of exactly 100 does not write 0; the destination price is set
                        ' to NULL instead.
                        If ConvertiInNumero(PercentualeVariazione.Text) <> 100 Then
                            g_Comando = "UPDATE TabellaArticoli SET "
                            ' New price = source − source / 100 × percentage. For example, 80 with
                            ' 25 gives 80 − 0.8 × 25 = 60, written by Str as " 60" with a period
                            ' for any decimals.
                            g_Comando = g_Comando & "" & ColonnaArrivo1 & " = " & Str(row(ColonnaPartenza1) - (row(ColonnaPartenza1) / 100 * ConvertiInNumero(PercentualeVariazione.Text))) & ", "
                            g_Comando = g_Comando & "" & ColonnaArrivo2 & " = " & Str(row(ColonnaPartenza2)) & ", "
                            g_Comando = g_Comando & "" & ColonnaArrivo3 & " = " & Str(row(ColonnaPartenza4)) & ", "
                            ' Same count-then-add naming as in the mark-up, giving each statement
                            ' its own @Descrizione index that matches the parameter added on the
                            ' next line.
                            g_Comando = g_Comando & "" & ColonnaArrivoDescrizione & " = @Descrizione" & MyComando.Parameters.Count & " "
                            MyComando.Parameters.AddWithValue("@Descrizione" & MyComando.Parameters.Count, row(ColonnaPartenza5) & "")
                            g_Comando = g_Comando & "WHERE indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue) & " "
                        Else
                            g_Comando = "UPDATE TabellaArticoli SET "
                            g_Comando = g_Comando & "" & ColonnaArrivo1 & " = NULL, "
                            g_Comando = g_Comando & "" & ColonnaArrivo2 & " = " & Str(row(ColonnaPartenza2)) & ", "
                            g_Comando = g_Comando & "" & ColonnaArrivo3 & " = " & Str(row(ColonnaPartenza4)) & ", "
                            g_Comando = g_Comando & "" & ColonnaArrivoDescrizione & " = @Descrizione" & MyComando.Parameters.Count & " "
                            MyComando.Parameters.AddWithValue("@Descrizione" & MyComando.Parameters.Count, row(ColonnaPartenza5) & "")
                            g_Comando = g_Comando & "WHERE indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue) & " "
                        End If
                        ' One append covers both branches of the 100 check.
                        MyComandoUPDATE = MyComandoUPDATE & g_Comando & ";"
                    Else
                        g_Comando = "UPDATE TabellaArticoli SET "
                        g_Comando = g_Comando & "" & ColonnaArrivo1 & " = NULL, "
                        g_Comando = g_Comando & "" & ColonnaArrivo2 & " = " & Str(row(ColonnaPartenza2)) & ", "
                        g_Comando = g_Comando & "" & ColonnaArrivo3 & " = " & Str(row(ColonnaPartenza4)) & ", "
                        g_Comando = g_Comando & "" & ColonnaArrivoDescrizione & " = @Descrizione" & MyComando.Parameters.Count & " "
                        MyComando.Parameters.AddWithValue("@Descrizione" & MyComando.Parameters.Count, row(ColonnaPartenza5) & "")
                        g_Comando = g_Comando & "WHERE indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue) & " "
                        MyComandoUPDATE = MyComandoUPDATE & g_Comando & ";"
                    End If
                Next row
            End If

            ' Progress advances once per grid row, keeping the bar in step with its maximum.
            LabelContatore.Text = Contatore + 1 & " di " & F_Magazzino.Griglia.RowCount
            LabelContatore.Refresh()
            ProgressBar.Value = ProgressBar.Value + 1
            ProgressBar.Refresh()
        Next Contatore
        LabelContatore.Text = ""
        ProgressBar.Value = 0
        '--------------------------------------------------------
        If MyComandoUPDATE <> "" Then
            MyComando.CommandText = MyComandoUPDATE
            MyComando.Connection = ConnessioneDB
            MyComando.ExecuteNonQuery()
            MyComando.Dispose()
            AllineaPrezziPerCloud()
        End If
        Semaforo("Verde")
        '--------------------------------------------------------------------------------
        ' Log operazioni
        '--------------------------------------------------------------------------------
        If g_DisabilitaLogOperazioni = False Then
            ' The log entry names both lists and the percentage text as typed.
            ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Sconta listino (Listino partenza: " & ListinoPartenza.Text & " - Listino arrivo: " & ListinoArrivo.Text & " - Percentuale sconto: " & PercentualeVariazione.Text & ")", False)
        End If
        '---------------------------------------------------------------------------------
        ' Riabilita la maschera
        '---------------------------------------------------------------------------------
        EseguitaUnaFunzione = True
        Me.Enabled = True
        Cursor = Cursors.Default
        '--------------------------------------------------------------------------------
        ' Visual il risultato in msgbox
        '--------------------------------------------------------------------------------
        F_MsgBox.Show()
    End Sub
    '---------------------------------------------------------------------------------
    Private Sub VariazioneInPercentuale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VariazioneInPercentuale.CheckedChanged
        ' Only relabels the two buttons to show the active mode, % or €. The handlers read the
        ' radio buttons themselves when clicked, so this label is for display alone.
        If VariazioneInPercentuale.Checked = True Then
            RicaricaListino.Text = "Ricarica %"
            ScontaListino.Text = "Sconta %"
        Else
            RicaricaListino.Text = "Ricarica €"
            ScontaListino.Text = "Sconta  €"
        End If
    End Sub
    '---------------------------------------------------------------------------------
End Class
