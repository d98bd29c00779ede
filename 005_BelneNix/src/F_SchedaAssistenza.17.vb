' Turns a service sheet into a sales document and shows the chosen assignee's appointments for the
' sheet's day. Trasforma_Click checks the sheet and the saved state behind the shared Modificato
' flag. It can then mark the sheet as invoiced in TabellaSchedaAssistenza, and it fills the
' F_Documenti form with header fields, reference rows and the sheet's rows. Changing the assignee
' runs AggiornaSituazioneGrigliaAppuntamenti. That call loads the day's 'Intervento' appointments
' into the hidden GrigliaTemp, then CaricaAppuntamentiGiorno copies them into the visible
' time-slot grid Griglia, so the loading must come before the copying.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAssistenza
   Inherits Form

   Private Sub Trasforma_Click(sender As Object, e As EventArgs) Handles Trasforma.Click
      Dim Comando As New MySqlCommand
      Dim NumeroRiga As Integer

      ' ========================================================================
      ' Verifica dati scheda assistenza
      ' ========================================================================
      If Val(Indice.Text) = 0 Then
         ' A sheet index that Val reads as zero (empty or non-numeric text) counts as no sheet
         ' selected.
         MsgBox("Attenzione, nessuna scheda assistenza selezionata!", MsgBoxStyle.Critical)
         Return
      End If

      If CodiceDocumentoTrasforma.Text = "" Then
         MsgBox("Attenzione selezionare il codice documento da creare!", MsgBoxStyle.Critical)
         CodiceDocumentoTrasforma.Focus()
         Return
      End If

      ' ========================================================================
      ' Verifica se la scheda assistenza è stata modificata e solo successivamente
      ' su richiesta salva le modifiche altrimenti esce ed annulla la trasformazione
      ' in documento
      ' ========================================================================
      If Modificato = True Then
         ' Unsaved edits go through VerificaModificato first; a False result cancels the
         ' transformation, so the document is never built from data that differs from what is
         ' stored.
         If VerificaModificato() = False Then Return
      End If

      ' =======================================================================
      ' Verifica esistenza dati per la trasformazione della scheda
      ' in documento
      ' =======================================================================
      If EsistenzaDocumentoDaCreareInTrasformazione() = True Then Exit Sub
      ' Each check returns True when it found a blocking problem, so either one stops the
      ' transformation before anything is written.
      If EsistenzaDataDocumentoAntecedente() = True Then Exit Sub

      ' Nothing has been written yet, so answering No leaves both the database and the document
      ' form untouched.
      If MsgBox("Procedere con la creazione del documento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
         Return
      End If

      Me.Cursor = Cursors.WaitCursor


      ' =======================================================================
      ' Imposta il flag fatturato alla scheda di assistenza.
      ' =======================================================================
      If ImpostaComeFatturato.Visible = True And ImpostaComeFatturato.Checked = True And Trim(DocumentoDiRiferimento.Text = "") And Fatturato.Checked = False Then

         ' The sheet is updated only when the invoice option is visible and ticked, the reference
         ' field is empty and the sheet is not already invoiced, so an invoiced sheet keeps its
         ' first reference.
         g_Comando = "UPDATE TabellaSchedaAssistenza SET " &
                     "Fatturato = 1, " &
                     "DocumentoDiRiferimento = @DocumentoDiRiferimento " &
                     "WHERE Indice = @Indice "

         Comando.CommandText = g_Comando
         Comando.Connection = ConnessioneDB
         ' The reference text joins type, number plus series and date, for example type "Fattura",
         ' number "12" and series "/A" give "Fattura n° 12/A del " followed by the date text.
         Comando.Parameters.AddWithValue("@DocumentoDiRiferimento", TipoDocumentoTrasforma.Text &
                                                " n° " & NumeroDocumentoTrasforma.Text & SerieDocumentoTrasforma.Text &
                                                " del " & DataDocumentoTrasforma.Text)
         Comando.Parameters.AddWithValue("@Indice", Val(Indice.Text))

         Comando.ExecuteNonQuery()

         ' The command is disposed only inside this branch, after its single use.
         Comando.Dispose()
      End If

      ' =======================================================================
      ' Apre il documento corrispondente ed inserisce il codice, il tipo, serie, 
      ' numero e data passata dalla query tabella documenti
      ' =======================================================================
      F_Documenti.Close()
      ' Closing the default F_Documenti instance before showing it means the header and rows below
      ' are written into a freshly opened form, not onto a document already on screen.
      F_Documenti.Show()

      ' The flag stays True only while the five header fields are written, so code that checks it
      ' sees it set during exactly these assignments.
      NonFareSelectChangeTipoDocumento = True
      F_Documenti.CodiceDocumento.Text = CodiceDocumentoTrasforma.Text
      F_Documenti.TipoDocumento.Text = TipoDocumentoTrasforma.Text
      F_Documenti.SerieDocumento.Text = SerieDocumentoTrasforma.Text
      F_Documenti.NumeroDocumento.Text = NumeroDocumentoTrasforma.Text
      F_Documenti.DataDocumento.Text = DataDocumentoTrasforma.Text

      NonFareSelectChangeTipoDocumento = False

      ' The customer is copied only when the sheet has a positive customer index; F_Documenti then
      ' loads that customer's data by its index.
      If Val(IndiceAnagrafica.Text) > 0 Then
         F_Documenti.IndiceAnagrafica.Text = Val(IndiceAnagrafica.Text)
         F_Documenti.CaricaDatiAnagrafica("Indice")
      End If

      ' The VAT-included setting is copied so the document prices rows the same way the sheet
      ' does.
      F_Documenti.IvaInclusa.Checked = IvaInclusa.Checked

      ' =======================================================================
      ' Inserisce il riferimento dell'intervento/riparazione effettuata nel 
      ' documento
      ' =======================================================================
      If NonRiportareRiferimentoInterventoRiparazione.Checked = False Then
         ' Only the codes "INT" and "RIP" produce a reference row; any other sheet code adds
         ' nothing here.
         Select Case CodiceSchedaAssistenza.Text
            Case "INT"
               F_Documenti.Righe.Rows.Add()
               ' Rows.Add puts the new row in front of the grid's trailing empty new-row line, so
               ' the row just added is at RowCount - 2. For example, a grid holding only the empty
               ' line has RowCount 2 after Add, and the new row is at index 0.
               F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "- Rif. Intervento N° " & NumeroSchedaAssistenza.Text & " del " & DataSchedaAssistenza.Text
            Case "RIP"
               F_Documenti.Righe.Rows.Add()
               F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "- Rif. Riparazione N° " & NumeroSchedaAssistenza.Text & " del " & DataSchedaAssistenza.Text
         End Select
      End If

      ' =======================================================================
      ' Inserisce il riferimento dell'intervento/riparazione effettuata nel 
      ' documento
      ' =======================================================================
      If NonRiportareInterventoRiparazioneEffettuata.Checked = False Then
         ' Blank or whitespace-only work text adds no rows. Otherwise two rows are added, a
         ' heading chosen by sheet code and then the trimmed text, and each is written at RowCount
         ' - 2.
         If Trim(InterventoRiparazioneEffettuata.Text) <> "" Then
            F_Documenti.Righe.Rows.Add()
            Select Case CodiceSchedaAssistenza.Text
               Case "INT" : F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "Intervento effettuato:"
               Case "RIP" : F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = "Riparazione effettuata:"
            End Select
            F_Documenti.Righe.Rows.Add()
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = Trim(InterventoRiparazioneEffettuata.Text)
         End If
      End If

      ' =======================================================================
      ' Carica le righe nel documento
      ' =======================================================================
      For NumeroRiga = 0 To RigheAssistenza.RowCount - 2
         F_Documenti.Righe.Rows.Add()
         ' The loop stops at RowCount - 2 so the sheet grid's trailing empty new-row line is not
         ' copied. Source cells 0 to 2 map straight across, source 5 to 8 shift one place right to
         ' target 6 to 9, and target cell 5 is left unset.
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(0).Value = RigheAssistenza.Rows(NumeroRiga).Cells(0).Value
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = RigheAssistenza.Rows(NumeroRiga).Cells(1).Value
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(2).Value = RigheAssistenza.Rows(NumeroRiga).Cells(2).Value
         ' Quantity and price are reformatted with the quantity and price decimal settings. A
         ' value that converts to zero becomes an empty cell, not "0".
         If ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(3).Value) <> 0 Then
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(3).Value = FormatNumber(ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(3).Value), g_DecimaliQta)
         Else
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(3).Value = ""
         End If
         ' Unless stock movement is turned off on the sheet, each copied row is flagged with 1 in
         ' the stock column.
         If NonMovimentareMagazzino.Checked = False Then F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(NumColScarica).Value = 1
         If ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(4).Value) <> 0 Then
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(4).Value), g_DecimaliPrezzo)
         Else
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(4).Value = ""
         End If
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(6).Value = RigheAssistenza.Rows(NumeroRiga).Cells(5).Value
         ' Cells 6 and 7 of the source are copied as they are when non-zero, with no reformatting,
         ' and an empty text replaces a zero.
         If ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(6).Value) <> 0 Then
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(7).Value = RigheAssistenza.Rows(NumeroRiga).Cells(6).Value
         Else
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(7).Value = ""
         End If
         If ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(7).Value) <> 0 Then
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(8).Value = RigheAssistenza.Rows(NumeroRiga).Cells(7).Value
         Else
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(8).Value = ""
         End If
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(9).Value = RigheAssistenza.Rows(NumeroRiga).Cells(8).Value
         If ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(9).Value) <> 0 Then
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(NumColSeriale).Value = FormatNumber(ConvertiInNumeroPerDB(RigheAssistenza.Rows(NumeroRiga).Cells(9).Value), g_DecimaliPrezzo)
         Else
            F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(NumColSeriale).Value = ""
         End If
         ' The checkbox state is read as its formatted value and passed through ConvertiTrueFalse
         ' before being stored in the document row.
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(NumColArticolo).Value = ConvertiTrueFalse(RigheAssistenza.Rows(NumeroRiga).Cells(NumColArticolo).FormattedValue)
         ' Cell 20 of the document row receives the source row's NumColSeriale cell value as it
         ' is.
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(20).Value = RigheAssistenza.Rows(NumeroRiga).Cells(NumColSeriale).Value
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(27).Value = ""
         F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(28).Value = ""
         ' The NumColSeriale cell of the new row is overwritten with TotaleRiga for that row,
         ' formatted with currency decimals. It replaces the value written from source cell 9
         ' above, and the totals are then recalculated after every row.
         F_Documenti.Righe(NumColSeriale, F_Documenti.Righe.RowCount - 2).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)
         F_Documenti.CalcolaTotali()
      Next

      ' Pending window messages are processed so the document form finishes updating before this
      ' form closes.
      Application.DoEvents()

      Me.Close()

      ' Total calculation and clearing the selection are called after this form closes, so they
      ' act on the document form alone.
      F_Documenti.CalcolaTotaliPerCalcoli()
      F_Documenti.Righe.ClearSelection()

      Me.Cursor = Cursors.Default

   End Sub


   ''' <summary>
   ''' Only a mouse click on the invoiced checkbox marks the sheet as changed; changing the box from
   ''' code does not set the flag.
   ''' </summary>
   Private Sub Fatturato_MouseUp(sender As Object, e As MouseEventArgs) Handles Fatturato.MouseUp
      Modificato = True
   End Sub


   Private Sub ConfiguraIncaricati_Click(sender As Object, e As EventArgs) Handles ConfiguraIncaricati.Click
      ' Errors are ignored only around disposing the default F_DatiCombo instance. Disposing makes
      ' the next access create a new instance, so the dialog opens with fresh content.
      On Error Resume Next

      F_DatiCombo.Dispose()
      On Error GoTo 0
      F_DatiCombo.LabelTitolo.Text = "Incaricati Scheda Assistenza"
      ' The global key tells the shared combo-data dialog which list to edit. It is cleared after
      ' the modal dialog returns so later uses of the dialog do not inherit it.
      g_RiferimentoCombo = "F_SchedaAssistenza_Incaricati"
      ' Set before the modal dialog opens; the assignee combo refresh it asks for is driven by
      ' code outside this form.
      AggiornaComboIncaricati = True
      F_DatiCombo.ShowDialog()
      ActivatedDopoShowDialog(Me)
      g_RiferimentoCombo = ""

   End Sub

   Private Sub Incaricato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Incaricato.SelectedIndexChanged

      ' ====================================================================================
      ' Controllo attivato per ogniqualvolta si vuole bloccare la gestione del combo 
      ' ====================================================================================
      If NonEseguireSelectIndexChangedIncaricato = True Then Exit Sub

      AggiornaSituazioneGrigliaAppuntamenti()
      Modificato = True

   End Sub


   ''' <summary>
   ''' The order matters: the visible day grid is sized first, GrigliaTemp is reloaded, and only
   ''' then are its appointments copied into the sized grid before the time combo is updated.
   ''' </summary>
   Sub AggiornaSituazioneGrigliaAppuntamenti()
      DimensionaGrigliaGiorno()
      CaricaGrigliaTempGiornaliero()
      CaricaAppuntamentiGiorno()
      AggiornaComboOrario()
   End Sub


   Public Sub CaricaGrigliaTempGiornaliero()

      ' Unbinding comes first because a DataGridView does not allow RowCount or ColumnCount to be
      ' set while a DataSource is attached.
      GrigliaTemp.DataSource = Nothing
      GrigliaTemp.RowCount = 1
      GrigliaTemp.CurrentCell = Nothing
      GrigliaTemp.ColumnCount = 0
      GrigliaTemp.Refresh()

      ' With automatic columns off, only the 19 columns built below appear, each bound to a query
      ' field by DataPropertyName.
      GrigliaTemp.AutoGenerateColumns = False

      Dim Query As String
      Dim dscars As DataSet
      Dim adpcar As MySqlDataAdapter

      ' ============================================================
      ' Crea la colonna per l'indice
      ' ============================================================
      Dim Indice As New DataGridViewTextBoxColumn
      Indice.HeaderText = "Indice"
      Indice.DataPropertyName = "Indice"
      Indice.Name = "Indice"

      Dim DataCompleta As New DataGridViewTextBoxColumn
      DataCompleta.HeaderText = "DataCompleta"
      DataCompleta.DataPropertyName = "DataCompleta"
      DataCompleta.Name = "DataCompleta"

      Dim Data As New DataGridViewTextBoxColumn
      Data.HeaderText = "Data"
      Data.DataPropertyName = "Data"
      Data.Name = "Data"

      Dim Ora As New DataGridViewTextBoxColumn
      Ora.HeaderText = "Ora"
      Ora.DataPropertyName = "Ora"
      Ora.Name = "Ora"

      Dim Durata As New DataGridViewTextBoxColumn
      Durata.HeaderText = "Durata"
      Durata.DataPropertyName = "Durata"
      Durata.Name = "Durata"

      Dim Tipologia As New DataGridViewTextBoxColumn
      Tipologia.HeaderText = "Tipologia"
      Tipologia.DataPropertyName = "Tipologia"
      Tipologia.Name = "Tipologia"

      Dim Gruppo As New DataGridViewTextBoxColumn
      Gruppo.HeaderText = "Gruppo"
      Gruppo.DataPropertyName = "Gruppo"
      Gruppo.Name = "Gruppo"

      Dim Riferimento As New DataGridViewTextBoxColumn
      Riferimento.HeaderText = "Riferimento"
      Riferimento.DataPropertyName = "Riferimento"
      Riferimento.Name = "Riferimento"

      Dim IndiceAnagrafica As New DataGridViewTextBoxColumn
      IndiceAnagrafica.HeaderText = "IndiceAnagrafica"
      IndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
      IndiceAnagrafica.Name = "IndiceAnagrafica"

      Dim Codice As New DataGridViewTextBoxColumn
      Codice.HeaderText = "Codice"
      Codice.DataPropertyName = "Codice"
      Codice.Name = "Codice"

      Dim Cliente As New DataGridViewTextBoxColumn
      ' The client column is named and bound as "RagioneSociale", which is the field the query
      ' returns for the customer name.
      Cliente.HeaderText = "RagioneSociale"
      Cliente.DataPropertyName = "RagioneSociale"
      Cliente.Name = "RagioneSociale"

      Dim TelefonoCasa As New DataGridViewTextBoxColumn
      TelefonoCasa.HeaderText = "TelefonoCasa"
      TelefonoCasa.DataPropertyName = "TelefonoCasa"
      TelefonoCasa.Name = "TelefonoCasa"

      Dim TelefonoUfficio As New DataGridViewTextBoxColumn
      TelefonoUfficio.HeaderText = "TelefonoUfficio"
      TelefonoUfficio.DataPropertyName = "TelefonoUfficio"
      TelefonoUfficio.Name = "TelefonoUfficio"

      Dim CellularePrivato As New DataGridViewTextBoxColumn
      CellularePrivato.HeaderText = "CellularePrivato"
      CellularePrivato.DataPropertyName = "CellularePrivato"
      CellularePrivato.Name = "CellularePrivato"

      Dim CellulareUfficio As New DataGridViewTextBoxColumn
      CellulareUfficio.HeaderText = "CellulareUfficio"
      CellulareUfficio.DataPropertyName = "CellulareUfficio"
      CellulareUfficio.Name = "CellulareUfficio"

      Dim Email As New DataGridViewTextBoxColumn
      Email.HeaderText = "Email"
      Email.DataPropertyName = "Email"
      Email.Name = "Email"

      Dim Descrizione As New DataGridViewTextBoxColumn
      Descrizione.HeaderText = "Descrizione"
      Descrizione.DataPropertyName = "Descrizione"
      Descrizione.Name = "Descrizione"

      Dim Annotazioni As New DataGridViewTextBoxColumn
      Annotazioni.HeaderText = "Annotazioni"
      Annotazioni.DataPropertyName = "Annotazioni"
      Annotazioni.Name = "Annotazioni"

      Dim IndiceIntervento As New DataGridViewTextBoxColumn
      IndiceIntervento.HeaderText = "IndiceIntervento"
      IndiceIntervento.DataPropertyName = "IndiceIntervento"
      IndiceIntervento.Name = "IndiceIntervento"

      ' =====================================================================
      ' Formattazione comando di estrazione e visualizzazione dati
      ' =====================================================================
      Query = "Select * " &
              "From TabellaAppuntamenti " &
              "Where Data = '" & ConvertiInDataPerDBMySQL(DateValue(DataInterventoRiparazione.Value)) & "' " &
                 "and Riferimento = @Riferimento " &
                 "and Tipo = 'Intervento' "

      Query &= " Order By DataCompleta "

      Try
         dscars = New DataSet
         adpcar = New MySqlDataAdapter(Query, ConnessioneDB)
         adpcar.SelectCommand.Parameters.AddWithValue("@Riferimento", Incaricato.Text)
         ' Columns are inserted only after Fill succeeds. A failing query shows its message and
         ' leaves GrigliaTemp with no columns, but ClearSelection still runs.
         adpcar.Fill(dscars, "TabellaAppuntamenti")

         ' CaricaAppuntamentiGiorno reads cells 0, 3 and 4, and reads Cliente and IndiceIntervento
         ' through NumColSeriale and NumColCodiceMagazzino. Those constants must therefore equal
         ' the positions used in these inserts.
         GrigliaTemp.Columns.Insert(0, Indice)
         GrigliaTemp.Columns.Insert(1, DataCompleta)
         GrigliaTemp.Columns.Insert(2, Data)
         GrigliaTemp.Columns.Insert(3, Ora)
         GrigliaTemp.Columns.Insert(4, Durata)
         GrigliaTemp.Columns.Insert(5, Tipologia)
         GrigliaTemp.Columns.Insert(6, Gruppo)
         GrigliaTemp.Columns.Insert(7, Riferimento)
         GrigliaTemp.Columns.Insert(8, IndiceAnagrafica)
         GrigliaTemp.Columns.Insert(9, Codice)
         GrigliaTemp.Columns.Insert(NumColSeriale, Cliente)
         GrigliaTemp.Columns.Insert(NumColSu, TelefonoCasa)
         GrigliaTemp.Columns.Insert(NumColGiu, TelefonoUfficio)
         GrigliaTemp.Columns.Insert(NumColArticolo, CellularePrivato)
         GrigliaTemp.Columns.Insert(NumColScarica, CellulareUfficio)
         GrigliaTemp.Columns.Insert(NumColImponibile, Email)
         GrigliaTemp.Columns.Insert(16, Descrizione)
         GrigliaTemp.Columns.Insert(NumColIvato, Annotazioni)
         GrigliaTemp.Columns.Insert(NumColCodiceMagazzino, IndiceIntervento)

         GrigliaTemp.DataSource = dscars.Tables("TabellaAppuntamenti").DefaultView

      Catch ex As Exception
         MessageBox.Show(ex.Message)
      End Try
      GrigliaTemp.ClearSelection()

   End Sub

   ''' <summary>
   ''' Because of On Error Resume Next, any failing statement in this routine is skipped and the
   ''' next one runs. This includes writing to a slot index past the end of Griglia when an
   ''' appointment runs beyond the last slot.
   ''' </summary>
   Public Sub CaricaAppuntamentiGiorno()

      On Error Resume Next

      Dim NumeroRigaTemp As Integer
      Dim NumeroRiga As Integer
      Dim NumeroRigheDaInserire As Integer = 0
      Dim Cont As Integer

      ' ============================================================================================================================
      ' Scansione griglia temporanea dove sono caricati gli appuntamenti del giorno e del gruppo selezionato e riporto nella 
      ' griglia dell'orario lavorativo e cioè nella griglia visibile
      ' ============================================================================================================================
      For NumeroRigaTemp = 0 To GrigliaTemp.RowCount - 1

         ' ====================================================================================
         ' Verifica il numero di righe da inserire in base alla durata dell'appuntamento
         ' ====================================================================================
         For NumeroRiga = 0 To Griglia.RowCount - 1
            ' An appointment is placed at the first slot whose time text in column 1 equals its
            ' Ora value formatted as HH:mm. An appointment whose start time matches no slot is not
            ' shown at all.
            If Format(GrigliaTemp.Rows(NumeroRigaTemp).Cells(3).Value, "HH:mm") = Griglia.Rows(NumeroRiga).Cells(1).FormattedValue Then

               ' ====================================================================================
               ' Ciclo che imposta il numero di celle da colorare in funzione della durata 
               ' dell'appuntamento
               ' ====================================================================================
               If GrigliaTemp.Rows(NumeroRigaTemp).Cells(4).FormattedValue <> "" Then
                  ' The slot count is the duration divided by the interval and rounded, minus one.
                  ' For example, 90 and 30 give 2, so slots 0 to 2 are filled. Math.Round rounds
                  ' halves to even, so 45 and 75 both give 1 (two slots), and 10 gives -1, so the
                  ' loop below writes nothing. A zero interval makes the division non-finite, and
                  ' the Integer conversion then raises an error that is skipped.
                  NumeroRigheDaInserire = Math.Round(Val(GrigliaTemp.Rows(NumeroRigaTemp).Cells(4).FormattedValue) / Val(Intervallo.Text)) - 1

                  For Cont = 0 To NumeroRigheDaInserire
                     ' Every slot covered by the appointment holds its index in column 0, so any
                     ' covered slot links back to the appointment.
                     Griglia.Rows(NumeroRiga + Cont).Cells(0).Value = GrigliaTemp.Rows(NumeroRigaTemp).Cells(0).FormattedValue

                     If Cont = 0 Then
                        ' ============================================================
                        ' Se appuntamento su prima cella visualizzo il cliente e 
                        ' l'indice dell'intervento assegnato
                        ' ============================================================
                        Griglia.Rows(NumeroRiga + Cont).Cells(2).Value = GrigliaTemp.Rows(NumeroRigaTemp).Cells(NumColCodiceMagazzino).FormattedValue
                        Griglia.Rows(NumeroRiga + Cont).Cells(3).Value = GrigliaTemp.Rows(NumeroRigaTemp).Cells(NumColSeriale).FormattedValue
                     Else
                        ' ============================================================
                        ' Se appuntamento su più celle non visualizzo il cliente per 
                        ' omissione per lasciare risalto a ciò che è scritto sulla
                        ' prima cella
                        ' ============================================================
                        Griglia.Rows(NumeroRiga + Cont).Cells(2).Value = GrigliaTemp.Rows(NumeroRigaTemp).Cells(NumColCodiceMagazzino).FormattedValue
                        ' Follow-on slots show a silver "?" in place of the client, but they still
                        ' carry the intervention index in column 2.
                        Griglia.Rows(NumeroRiga + Cont).Cells(3).Value = "?"
                        Griglia.Item(3, NumeroRiga + Cont).Style.ForeColor = Color.Silver
                     End If

                     ' ====================================================================================
                     ' Ripristina colore del carattere delle celle
                     ' ====================================================================================
                     Griglia.Item(1, NumeroRiga + Cont).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                     Griglia.Item(1, NumeroRiga + Cont).Style.ForeColor = Color.Black
                  Next

               Else
                  ' With no duration, only the starting slot is filled, and its client text is set
                  ' to black explicitly.
                  Griglia.Rows(NumeroRiga).Cells(0).Value = GrigliaTemp.Rows(NumeroRigaTemp).Cells(0).FormattedValue
                  Griglia.Rows(NumeroRiga).Cells(2).Value = GrigliaTemp.Rows(NumeroRigaTemp).Cells(NumColCodiceMagazzino).FormattedValue
                  Griglia.Rows(NumeroRiga).Cells(3).Value = GrigliaTemp.Rows(NumeroRigaTemp).Cells(NumColSeriale).FormattedValue

                  ' ====================================================================================
                  ' Ripristina colore del carattere delle celle
                  ' ====================================================================================
                  Griglia.Item(1, NumeroRiga).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                  Griglia.Item(1, NumeroRiga).Style.ForeColor = Color.Black
                  Griglia.Item(3, NumeroRiga).Style.ForeColor = Color.Black
               End If

               ' Leaving the slot loop after the first match means each appointment is placed
               ' once.
               Exit For
            End If
         Next
      Next

      ' Normal error handling is restored before the routine ends.
      On Error GoTo 0

   End Sub


End Class
