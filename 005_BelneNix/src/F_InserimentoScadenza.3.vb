' Saves one row of TabellaScadenze from this form and then brings the rest of the program in line
' with it. The save handler checks whether a row with the current Indice already exists and builds
' an UPDATE or an INSERT. Free-text fields go in as MySQL parameters, while dates, amounts, flags
' and indexes are concatenated into the text. After the write it reads back the new Indice for
' inserts and, when Saldata is checked, enters a closing payment. It then rebuilds the prima nota
' movements from the grid, raises refresh flags on other forms, writes the log, clears the g_
' scadenza globals and closes. The other members handle the date calendar, the ESC key and two
' parallel combo boxes that pair each anagrafica name with its index.
Imports MySql.Data.MySqlClient

Partial Public Class F_InserimentoScadenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the scadenza and runs every follow-up step. Any validation failure exits before the
    ''' database is touched and before the wait cursor is set.
    ''' </summary>
    Public Sub Inserisci_Click(sender As System.Object, e As System.EventArgs) Handles Inserisci.Click
        Dim Comando As MySqlCommand = New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim i As Integer
        Dim PrimaNotaEntrateUscite As String
        Dim Importo As Double
        Dim Inserito As Boolean
        Dim QuadraturaEffettuata As Boolean
        Dim DatiScadenza As String
        Dim IndiceDocumentoAssociato As Long

        ' A "SollerixRead" licence blocks saving entirely.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If IsDateCris(Data.Text) = False Then
            MsgBox("Attenzione, inserire una data!", MsgBoxStyle.Critical)
            Data.Focus()
            Exit Sub
        End If

        ' At least one amount must be non-zero. If both checkboxes are ticked, Dare gets the
        ' focus, because its Focus call runs last.
        If ConvertiInNumero(Dare.Text) = 0 And ConvertiInNumero(Avere.Text) = 0 Then
            MsgBox("Attenzione, inserire l'importo della scadenza!", MsgBoxStyle.Critical)
            If AbilitaAvere.Checked = True Then
                Avere.Focus()
            End If
            If AbilitaDare.Checked = True Then
                Dare.Focus()
            End If
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' When both boxes are checked, Dare overwrites Avere. When neither is checked, Importo
        ' stays 0. DatiScadenza is used only in the log text.
        If AbilitaAvere.Checked = True Then
            Importo = ConvertiInNumero(Avere.Text)
        End If
        If AbilitaDare.Checked = True Then
            Importo = ConvertiInNumero(Dare.Text)
        End If
        If AbilitaAvere.Checked = True Then
            DatiScadenza = "Avere"
        Else
            DatiScadenza = "Dare"
        End If

        'Esecuzione della query di inserimento/modifica
        g_Comando = "Select Indice, IndiceDocumentoAssociato from TabellaScadenze where indice = " & Val(Indice.Text) & " "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' This reader stays open until the branch below has read IndiceDocumentoAssociato from it.
        ' It must be closed before ExecuteNonQuery, because the connector allows only one open
        ' reader per connection.
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            'Modifica record
            Lettore.Read()
            ' Updates the existing row, keeping its Indice. Text fields are set through the @
            ' parameters added after the reader is closed.
            g_Comando = "UPDATE TabellaScadenze SET "
            g_Comando = g_Comando & "Data = '" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & ", "
            g_Comando = g_Comando & "Anagrafica = @Anagrafica, "
            g_Comando = g_Comando & "Descrizione255 = @Descrizione, "
            g_Comando = g_Comando & "Riferimento = @Riferimento, "
            g_Comando = g_Comando & "CodicePagamento = @CodicePagamento, "
            g_Comando = g_Comando & "Pagamento = @Pagamento, "
            g_Comando = g_Comando & "CodiceBanca = @CodiceBanca, "
            g_Comando = g_Comando & "Banca = @Banca, "
            ' A zero amount is stored as NULL rather than 0. Str always writes a period as the
            ' decimal mark and adds a leading space for positive values, so 12,5 on screen becomes
            ' " 12.5" in the SQL.
            If ConvertiInNumero(Dare.Text) = 0 Then
                g_Comando = g_Comando & "Dare = null, "
            Else
                g_Comando = g_Comando & "Dare = " & Str(ConvertiInNumero(Dare.Text)) & ", "
            End If
            If ConvertiInNumero(Avere.Text) = 0 Then
                g_Comando = g_Comando & "Avere = null, "
            Else
                g_Comando = g_Comando & "Avere = " & Str(ConvertiInNumero(Avere.Text)) & ", "
            End If
            If ConvertiInNumero(Residuo.Text) = 0 Then
                g_Comando = g_Comando & "ResiduoDaPagare = null, "
            Else
                g_Comando = g_Comando & "ResiduoDaPagare = " & Str(ConvertiInNumero(Residuo.Text)) & ", "
            End If
            If ConvertiInNumero(Pagato.Text) = 0 Then
                g_Comando = g_Comando & "TotaleImportoPagato = null, "
            Else
                g_Comando = g_Comando & "TotaleImportoPagato = " & Str(ConvertiInNumero(Pagato.Text)) & ", "
            End If
            ' Boolean.GetHashCode returns 1 for True and 0 for False, so each flag is stored as 1
            ' or 0.
            g_Comando = g_Comando & "Aperta = " & Aperta.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "Saldata = " & Saldata.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "Insoluta = " & Insoluta.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "Visibile = " & Visibile.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "Nascosta = " & Nascosta.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "NoteInterneScadenza = @Note,"
            ' Without a positive commessa index, the index is cleared and the code set to an empty
            ' string. The @CodiceCommessa parameter is still added later but goes unused.
            If Val(IndiceCommessa.Text) > 0 Then
                g_Comando = g_Comando & "IndiceCommessa = " & Val(IndiceCommessa.Text) & ", "
                g_Comando = g_Comando & "CodiceCommessa = @CodiceCommessa, "
            Else
                g_Comando = g_Comando & "IndiceCommessa = Null, "
                g_Comando = g_Comando & "CodiceCommessa = '', "
            End If
            g_Comando = g_Comando & "BancaFornitore = @BancaFornitore, "
            g_Comando = g_Comando & "IBANFornitore = @IBANFornitore "
            g_Comando = g_Comando & "WHERE indice = " & Val(Indice.Text) & ""
            ' QuadraturaEffettuata is set only on this update path. On insert it keeps its default
            ' False, so the F_Commessa flag further down is raised only for edits.
            Inserito = False
            QuadraturaEffettuata = True
        Else
            'Inserimento record
            g_Comando = "INSERT INTO TabellaScadenze (Data, IndiceAnagrafica, Anagrafica, Descrizione255, Riferimento, CodicePagamento, Pagamento, CodiceBanca, Banca, Dare, Avere, ResiduoDaPagare,  TotaleImportoPagato, Aperta, Saldata, Insoluta, Visibile, Nascosta, NoteInterneScadenza, EsigibilitaIva, RegistroIva, IndiceCommessa, CodiceCommessa, BancaFornitore, IBANFornitore)"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInDataPerDBMySQL(DateValue(Data.Text)) & "', "
            g_Comando = g_Comando & "" & Val(IndiceAnagrafica.Text) & ", "
            g_Comando = g_Comando & "@Anagrafica, "
            g_Comando = g_Comando & "@Descrizione, "
            g_Comando = g_Comando & "@Riferimento, "
            g_Comando = g_Comando & "@CodicePagamento, "
            g_Comando = g_Comando & "@Pagamento, "
            g_Comando = g_Comando & "@CodiceBanca, "
            g_Comando = g_Comando & "@Banca, "
            If ConvertiInNumero(Dare.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Dare.Text)) & ", "
            End If
            If ConvertiInNumero(Avere.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Avere.Text)) & ", "
            End If
            If ConvertiInNumero(Residuo.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Residuo.Text)) & ", "
            End If
            If ConvertiInNumero(Pagato.Text) = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Pagato.Text)) & ", "
            End If
            g_Comando = g_Comando & "" & Aperta.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & Saldata.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & Insoluta.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & Visibile.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "" & Nascosta.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "@Note,"
            ' EsigibilitaIva comes from the global g_IvaPerCassa: 'Differita' when it is set,
            ' 'Immediata' otherwise.
            If g_IvaPerCassa Then
                g_Comando = g_Comando & "'Differita',"
            Else
                g_Comando = g_Comando & "'Immediata',"
            End If
            ' RegistroIva is 'Acquisto' when Dare is zero and 'Vendita' otherwise, regardless of
            ' which checkbox is ticked.
            If ConvertiInNumero(Dare.Text) = 0 Then
                g_Comando = g_Comando & "'Acquisto', "
            Else
                g_Comando = g_Comando & "'Vendita', "
            End If
            If Val(IndiceCommessa.Text) > 0 Then
                g_Comando = g_Comando & "" & Val(IndiceCommessa.Text) & ", "
                g_Comando = g_Comando & "@CodiceCommessa, "
            Else
                g_Comando = g_Comando & "Null, "
                g_Comando = g_Comando & "'', "
            End If
            g_Comando = g_Comando & "@BancaFornitore, "
            g_Comando = g_Comando & "@IBANFornitore "
            g_Comando = g_Comando & ")"
            Inserito = True
        End If
        ' Only an existing row has IndiceDocumentoAssociato available. On insert it stays 0 when
        ' passed to NumeroRateDocumento.
        If Inserito = False Then
            If IsDBNull(Lettore.Item("IndiceDocumentoAssociato")) = False Then
                'Trovato indice documento
                IndiceDocumentoAssociato = Lettore.Item("IndiceDocumentoAssociato")
            End If
        End If
        Lettore.Close()
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' One parameter set serves both statements. Notes are cut to their first 255 characters
        ' and then trimmed.
        Comando.Parameters.Clear()
        Comando.Parameters.AddWithValue("@Anagrafica", Anagrafica.Text)
        Comando.Parameters.AddWithValue("@Descrizione", Descrizione.Text)
        Comando.Parameters.AddWithValue("@Riferimento", Riferimento.Text)
        Comando.Parameters.AddWithValue("@CodicePagamento", CodicePagamento.Text)
        Comando.Parameters.AddWithValue("@Pagamento", Pagamento.Text)
        Comando.Parameters.AddWithValue("@CodiceBanca", CodiceBanca.Text)
        Comando.Parameters.AddWithValue("@Banca", Banca.Text)
        Comando.Parameters.AddWithValue("@Note", Trim(Mid(Note.Text, 1, 255)))
        Comando.Parameters.AddWithValue("@CodiceCommessa", CodiceCommessa.Text)
        Comando.Parameters.AddWithValue("@BancaFornitore", BancaFornitore.Text)
        Comando.Parameters.AddWithValue("@IBANFornitore", IBANFornitore.Text)
        Comando.ExecuteNonQuery()
        Comando.Parameters.Clear()
        Comando.Dispose()

        'Attribuzione codice scadenza appena inserita
        If Inserito = True Then
            'Ricerca indice appena inserita
            g_Comando = "Select Indice from TabellaScadenze where indice > 0 order by indice desc"
            ' The row with the highest Indice is taken as the one just inserted. Writing it into
            ' Indice.Text lets the payment and prima nota steps below use the new key.
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Lettore = Comando.ExecuteReader
            If Lettore.HasRows Then
                Lettore.Read()
                Indice.Text = Lettore.Item("Indice")
            End If
            Lettore.Close()
        End If

        'Inserimento pagamento massivo in base ai dettagli della scadenza
        If Saldata.Checked = True Then
            ' With an empty grid the whole Importo is paid. Otherwise only a shortfall is paid.
            ' For example, Importo 1000 with 600 already in the grid inserts a payment of 400. If
            ' the grid already reaches Importo, nothing is added.
            If Griglia.RowCount = 0 Then
                'Scadenza non pagata

                'Inserimento data
                If IsDateCris(DataSaldo.Text) = True Then
                    DataPagamento.Text = DataSaldo.Text
                Else
                    ' When DataSaldo is not a valid date, the payment is dated today.
                    DataPagamento.Text = Now.Date
                End If

                'Inserimento descrizione 
                DescrizionePagamento.Text = "Saldo scadenza"

                'Inserimento codici incassi
                CodicePagamentoScadenza.Text = CodiceMetodoSaldo.Text
                MetodoDiPagamento.Text = MetodoSaldo.Text
                ContoPagamento.Text = ContoSaldo.Text

                'Inserimento totale importo della scadenza
                ImportoPagamento.Text = Importo

                ' The payment handler is called directly and reads the payment fields filled in
                ' just above.
                InserisciPagamento_Click("", AcceptButton)

            Else
                'Scadenza già pagata
                If Importo > PagamentiInseriti() Then

                    'Inserimento data
                    If IsDateCris(DataSaldo.Text) = True Then
                        DataPagamento.Text = DataSaldo.Text
                    Else
                        DataPagamento.Text = Now.Date
                    End If

                    'Inserimento descrizione 
                    DescrizionePagamento.Text = "Saldo scadenza"

                    'Inserimento codici incassi
                    CodicePagamentoScadenza.Text = CodiceMetodoSaldo.Text
                    MetodoDiPagamento.Text = MetodoSaldo.Text
                    ContoPagamento.Text = ContoSaldo.Text

                    'Inserimento importo residuo saldo
                    ImportoPagamento.Text = Importo - PagamentiInseriti()

                    ' Same call as the empty-grid case, but with the difference between Importo
                    ' and the grid total.
                    InserisciPagamento_Click("", AcceptButton)
                End If

            End If
        End If

        'Registrazione in prima nota
        If g_DisabilitaCreazioneAutomaticaMovimenti = False Then
            ' A ticked Dare means outgoing (Uscite); anything else is treated as incoming
            ' (Entrate).
            If AbilitaDare.Checked = True Then
                PrimaNotaEntrateUscite = "Uscite"
            Else
                PrimaNotaEntrateUscite = "Entrate"
            End If
            'Cancellazione precedenti righe generate da questa funzione
            CancellaMovimentiInPrimaNota(Val(Indice.Text), 0)
            ' Earlier movements for this Indice were deleted first, so saving again replaces them
            ' instead of doubling them. One movement is written per grid row. Column 2 supplies
            ' the date, column 7 the amount, and column 3 is appended to Riferimento in brackets.
            ' Descrizione.Text is converted to a number and truncated with Int.
            If Griglia.RowCount > 0 Then
                For i = 0 To Griglia.RowCount - 1
                    InserisciMovimentoInPrimaNota(0, Val(Indice.Text), DateValue(Griglia.Rows(i).Cells(2).FormattedValue), Griglia.Rows(i).Cells(6).FormattedValue, Riferimento.Text & " (" & Griglia.Rows(i).Cells(3).FormattedValue & ")", CodicePagamento.Text, Anagrafica.Text, ConvertiInNumero(Griglia.Rows(i).Cells(7).FormattedValue), PrimaNotaEntrateUscite, NumeroRateDocumento(IndiceDocumentoAssociato), Int(ConvertiInNumero(Descrizione.Text)), Griglia.Rows(i).Cells(4).FormattedValue, Griglia.Rows(i).Cells(5).FormattedValue)
                Next
            End If
        End If

        ' Runs after the payments and movements above, so it sees their effect.
        AggiornaSituazioneRecordPagamenti()

        ' Provvigioni are recalculated only on edits, using IndiceDocumento.Text rather than the
        ' associated index read from the database.
        If Inserito = False Then
            'Quadratura provvigioni
            AggiornaSituazioneProvvigioniMaturateAgente(Val(IndiceDocumento.Text))
        End If

        ' These flags only tell other open forms to refresh themselves. Nothing is reloaded here.
        If F_SituazioneCompletaPagamentiDocumenti.Visible = True Then
            g_AggiornaF_SituazionePagamentiDocumenti = True
        End If

        If F_Commessa.Visible = True And QuadraturaEffettuata = True Then
            g_ModificataScadenzaCommessa = True
        End If

        F_PrimoAvvio.AggiornaSituazioneDashboardInActivated = True
        F_PrimoAvvio.AggiornaSituazioneScadenzeInActivated = True

        ' The insert log records the date and amount; the edit log records only the ID.
        If g_DisabilitaLogOperazioni = False Then
            If Inserito = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Inserita nuova scadenza manuale (Data: " & Data.Text & " - " & DatiScadenza & ": € " & Importo & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica scadenza (ID: " & Indice.Text & ")", False)
            End If
        End If

        ' Clears the globals that carry a scadenza between forms, so the next opening starts
        ' empty.
        g_IndiceScadenza = 0
        g_DataScadenza = Nothing
        g_IndiceAnagraficaScadenza = 0
        g_AnagraficaScadenza = ""
        g_DescrizioneScadenza = ""
        g_RiferimentoScadenza = ""
        g_CodiceBancaScadenza = ""
        g_BancaScadenza = ""
        g_CodicePagamentoScadenza = ""
        g_PagamentoScadenza = ""
        g_DareScadenza = 0
        g_AvereScadenza = 0
        g_StatoScadenza = ""

        ' Both flags are set before closing, so ChiudiForm sees a completed save with no pending
        ' changes.
        RegistrazioneCompletata = True

        Modificato = False

        Me.Cursor = Cursors.Default

        ChiudiForm(Me)
    End Sub

    ''' <summary>
    ''' Adds up column 7 of every grid row; an empty grid gives 0. FormatNumber rounds to
    ''' g_DecimaliValuta decimals and returns a string, which is converted back to Double on return.
    ''' For example, rows of 200.10 and 300.25 give 500.35.
    ''' </summary>
    Public Function PagamentiInseriti() As Double
        Dim i As Integer
        Dim Ritorno As Double

        Ritorno = 0

        For i = 0 To Griglia.RowCount - 1
            Ritorno = Ritorno + ConvertiInNumero(Griglia.Rows(i).Cells(7).FormattedValue)
        Next

        Return FormatNumber(Ritorno, g_DecimaliValuta)
    End Function

    ''' <summary>
    ''' The calendar exchanges the date through g_DataSelezionata. An empty result keeps the current
    ''' text, and any error is ignored.
    ''' </summary>
    Private Sub Data_DoubleClick(sender As System.Object, e As System.EventArgs) Handles Data.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Data.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Data.Text = g_DataSelezionata
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' 27 is the ESC code; ESC on the date field runs the same handler as the close button.
    ''' </summary>
    Private Sub Data_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Data.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        'Pressione tasto ESC
        If KeyAscii = 27 Then
            Chiudi_Click("", AcceptButton)
        End If
    End Sub

    ''' <summary>
    ''' Every other key reloads the list.
    ''' </summary>
    Private Sub Anagrafica_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Anagrafica.KeyUp
        If e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
            'Evitiamo che anche i tasti freccia UP e DOWN scatenino per errore questa ricerca
            CaricaComboRagioneSociale()
        End If
    End Sub

    ''' <summary>
    ''' IndiceAnagrafica is a parallel combo, so the same position gives the index of the chosen
    ''' name. Errors such as a SelectedIndex of -1 are ignored.
    ''' </summary>
    Private Sub Anagrafica_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Anagrafica.SelectedIndexChanged
        On Error Resume Next
        If NonAggiornareAnagrafica = True Then Exit Sub
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(Anagrafica.SelectedIndex())
        On Error GoTo 0
    End Sub

    'Routine caricamento anagrafiche in combobox
    Public Sub CaricaComboRagioneSociale()
        ' The caret and selection are saved first and restored after clearing the items, so typing
        ' in the combo is not disturbed while it reloads.
        Dim Posizione As Long
        Dim Lunghezza As Long

        'Verifica posizione cursore nel testo
        Posizione = Anagrafica.SelectionStart
        Lunghezza = Anagrafica.SelectionLength

        IndiceAnagrafica.Items.Clear()
        Anagrafica.Items.Clear()

        Anagrafica.SelectionStart = Posizione
        Anagrafica.SelectionLength = Lunghezza

        Dim Row As DataRow
        ' Only rows with Indice > 0 are loaded, sorted by RagioneSociale. Adding to both lists in
        ' the same loop keeps their positions aligned.
        For Each Row In DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")
            IndiceAnagrafica.Items.Add(Row.Item("Indice"))
            Anagrafica.Items.Add(Row.Item("RagioneSociale").ToString)
        Next

        ' The empty entry is added to both lists so the alignment holds for a blank choice too.
        IndiceAnagrafica.Items.Add("")
        Anagrafica.Items.Add("")
    End Sub

    ''' <summary>
    ''' Each time the form is activated, the grid selection is cleared and the cursor returns to the
    ''' date field.
    ''' </summary>
    Private Sub F_InserimentoScadenza_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        Griglia.ClearSelection()
        Data.Focus()
    End Sub
End Class
