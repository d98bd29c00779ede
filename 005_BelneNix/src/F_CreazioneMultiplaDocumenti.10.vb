' Creates one document per customer listed in GrigliaClienti, all sharing the type, date, payment
' and rows entered on this form. CreaDocumenti_Click validates the input, then calls
' EsistenzaDocumentoDiPartenza and EsistenzaDataDocumentoAntecedente, which query TabellaDocumenti
' over the shared ConnessioneDB, to refuse a starting number that already exists or a date out of
' order with that year's numbering. It then drives the F_Documenti form as a user would, repeating
' a cycle of new document, customer load, row copy, totals and save. ProgressBarMenu counts saved
' documents, and a timer clears it after completion.
Imports MySql.Data.MySqlClient

Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True, after showing a warning, when a document of the same year breaks date/number
    ''' order against the first document to create. That means a later date with a smaller number,
    ''' or an earlier date with a larger number. Example: if the first document is N° 10 dated 15
    ''' March, a N° 12 dated 1 March or a N° 8 dated 20 March is found.
    ''' </summary>
    Public Function EsistenzaDataDocumentoAntecedente() As Boolean
        Dim cmd As New MySqlCommand
        Dim rs As MySqlDataReader
        Dim Trovato As Boolean = False
        ' With no numbering group, only documents with the same code are compared; with a group,
        ' every document type in that group is compared.
        If GruppoNumerazionePrimoDocumento.Text = "" Then
            g_Comando = " Select Indice FROM TabellaDocumenti WHERE TabellaDocumenti.CodiceDocumento = @CodiceDocumento " &
                        "and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataPrimoDocumento.Text)) & "  " &
                        "and ((TabellaDocumenti.datadocumento > '" & ConvertiInDataPerDBMySQL(DateValue(DataPrimoDocumento.Text)) & "' and TabellaDocumenti.numerodocumento < " & Val(NumeroPrimoDocumento.Text) & ") " &
                        " or (TabellaDocumenti.datadocumento < '" & ConvertiInDataPerDBMySQL(DateValue(DataPrimoDocumento.Text)) & "' and TabellaDocumenti.numerodocumento > " & Val(NumeroPrimoDocumento.Text) & "))"

            cmd.CommandText = g_Comando
            cmd.Parameters.AddWithValue("@CodiceDocumento", CodicePrimoDocumento.Text)
            cmd.Connection = ConnessioneDB
            ' ConnessioneDB is shared, so the reader opened here must be closed before any other
            ' command runs on it; the MySQL connector allows one open reader per connection.
            rs = cmd.ExecuteReader
            If rs.HasRows Then
                ' Reading a row is not needed for the result, because HasRows alone decides that
                ' an inconsistency exists.
                rs.Read()
                Trovato = True
                MsgBox("Attenzione, ci sono incongruenze nella data del documento (non può essere inferiore a quella di un documento precedente o maggiore di quella di un documento successivo), impossibile memorizzare!", vbInformation)
            End If
            rs.Close()
        Else
            ' The WHERE on TabellaTipiDiDocumenti.Gruppo drops unmatched join rows, so only
            ' documents whose type belongs to the group remain. Documents of different types that
            ' share one numbering are therefore checked together.
            g_Comando = " select TabellaDocumenti.Indice from TabellaDocumenti " &
                        "LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = @Gruppo " &
                        "and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataPrimoDocumento.Text)) & "  " &
                        "and ((TabellaDocumenti.datadocumento > '" & ConvertiInDataPerDBMySQL(DateValue(DataPrimoDocumento.Text)) & "' and TabellaDocumenti.numerodocumento < " & Val(NumeroPrimoDocumento.Text) & ") " &
                        " or (TabellaDocumenti.datadocumento < '" & ConvertiInDataPerDBMySQL(DateValue(DataPrimoDocumento.Text)) & "' " &
                                  "and TabellaDocumenti.numerodocumento > " & Val(NumeroPrimoDocumento.Text) & " )) "

            cmd.CommandText = g_Comando
            cmd.Parameters.AddWithValue("@Gruppo", GruppoNumerazionePrimoDocumento.Text)
            cmd.Connection = ConnessioneDB
            rs = cmd.ExecuteReader
            If rs.HasRows Then
                rs.Read()
                Trovato = True
                MsgBox("Attenzione, ci sono incongruenze nella data del documento (non può essere inferiore a quella di un documento precedente o maggiore di quella di un documento successivo), impossibile memorizzare!", vbInformation)
            End If
            rs.Close()
        End If
        ' False means no conflicting document was found, so the caller may continue.
        Return Trovato
    End Function

    ''' <summary>
    ''' Returns True and shows an error when a document with the same code, series and number
    ''' already exists in the year of the first document's date. The result is set by assigning to
    ''' the function name.
    ''' </summary>
    Public Function EsistenzaDocumentoDiPartenza() As Boolean
        Dim cmd As New MySqlCommand
        Dim rs As MySqlDataReader
        EsistenzaDocumentoDiPartenza = False
        ' Matching is per year, so the same number can be reused in a different year.
        g_Comando = " Select Indice FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataPrimoDocumento.Text)) & "  and CodiceDocumento = @CodiceDocumento and NumeroDocumento = " & Val(NumeroPrimoDocumento.Text) & "  and SerieDocumento = @SerieDocumento "
        cmd.CommandText = g_Comando
        cmd.Parameters.AddWithValue("@CodiceDocumento", CodicePrimoDocumento.Text)
        cmd.Parameters.AddWithValue("@SerieDocumento", SeriePrimoDocumento.Text)
        cmd.Connection = ConnessioneDB
        rs = cmd.ExecuteReader
        If rs.HasRows Then
            EsistenzaDocumentoDiPartenza = True
            MsgBox("Attenzione il documento " & TipoPrimoDocumento.Text & " N° " & NumeroPrimoDocumento.Text & " esiste già impossibile crearlo!", MsgBoxStyle.Critical)
        End If
        rs.Close()
    End Function

    ''' <summary>
    ''' Runs the checks in order and stops at the first one that fails. It then creates and saves
    ''' one document per customer row, reusing the single F_Documenti instance throughout.
    ''' </summary>
    Private Sub CreaDocumenti_Click(sender As Object, e As System.EventArgs) Handles CreaDocumenti.Click
        Dim i As Integer
        Dim j As Integer

        If GrigliaClienti.RowCount = 0 Then
            MsgBox("Attenzione nessun cliente inserito in elenco!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If CodicePrimoDocumento.Text = "" Then
            MsgBox("Attenzione selezionare il codice documento da creare!", MsgBoxStyle.Critical)
            CodicePrimoDocumento.Focus()
            Exit Sub
        End If

        ' The rows grid keeps a trailing new-row placeholder, so a count of 1 means no real rows.
        ' Focus then moves to that placeholder.
        If RigheCreazioneMultiplaDocumenti.RowCount <= 1 Then
            MsgBox("Attenzione, inserire le righe del documento!", MsgBoxStyle.Critical)
            RigheCreazioneMultiplaDocumenti.Focus()
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
            Exit Sub
        End If

        ' The duplicate-number check runs before the date-order check, and each one shows its own
        ' message.
        If EsistenzaDocumentoDiPartenza() = True Then
            Exit Sub
        End If

        If EsistenzaDataDocumentoAntecedente() = True Then
            DataPrimoDocumento.Focus()
            Exit Sub
        End If

        ' A Read license blocks creation. Any other license still needs explicit confirmation, and
        ' the default button is No.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            If MsgBox("Procedere con la creazione di " & GrigliaClienti.RowCount & " documenti" & " (" & CodicePrimoDocumento.Text & ")?", MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' The maximum equals the number of customers, because the value is raised once per saved
        ' document.
        ProgressBarMenu.Maximum = GrigliaClienti.RowCount

        ProgressBarMenu.Value = 0

        ' The form is disabled while the loop runs. Application.DoEvents keeps processing input,
        ' so this stops the source grids from being edited mid-run.
        Me.Enabled = False

        ' Closing an already open F_Documenti makes the run start from a fresh form; it is then
        ' shown minimized (WindowState 1).
        If VerificaFormAperto("F_Documenti") Then
            F_Documenti.Close()
        End If
        F_Documenti.WindowState = 1
        F_Documenti.Show()
        F_Documenti.WindowState = 1
        F_Documenti.CodiceDocumento.Text = CodicePrimoDocumento.Text

        ' Prepares an empty document. The same call after each save gives the next customer a
        ' blank form.
        F_Documenti.NuovoDocumento_Click("", AcceptButton)
        Me.Cursor = Cursors.WaitCursor

        For j = 0 To GrigliaClienti.RowCount - 1

            F_Documenti.IvaInclusa.Checked = IvaInclusa.Checked

            'carico anagrafica
            F_Documenti.DataDocumento.Text = DataPrimoDocumento.Text
            ' Column 0 of the customer grid holds the index that CaricaDatiAnagrafica("Indice")
            ' uses to load the customer and its defaults.
            F_Documenti.IndiceAnagrafica.Text = GrigliaClienti.Rows(j).Cells(0).FormattedValue
            F_Documenti.CaricaDatiAnagrafica("Indice")

            'Pagamento
            If NonUtilizzarePagamentoCliente.Checked = True Then
                F_Documenti.CodicePagamento.Text = ""
                F_Documenti.Pagamento.Text = ""
            End If

            If CodicePagamento.Text <> "" Then
                F_Documenti.Pagamento.Text = Pagamento.Text
                F_Documenti.Pagamento_SelectedIndexChanged("", AcceptButton)
            End If

            'righe

            For i = 0 To RigheCreazioneMultiplaDocumenti.RowCount - 2
                ' Rows.Add inserts above the new-row placeholder, so the added row sits at
                ' RowCount - 2. The outer loop likewise stops at RowCount - 2 to skip this form's
                ' own placeholder.
                F_Documenti.Righe.Rows.Add()
                Application.DoEvents()
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(0).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(0).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(1).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(1).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(2).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(2).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(3).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(3).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(4).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(4).Value
                ' Source columns 5 to 8 map to destination columns 6 to 9, shifted by one. Column
                ' 5 is copied as its displayed text.
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(6).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(5).FormattedValue
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(7).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(6).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(8).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(7).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(9).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(8).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(20).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColSeriale).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(NumColArticolo).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColArticolo).Value

                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(NumColScarica).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColScarica).Value

                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(23).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColImponibile).Value

                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(24).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(16).Value

                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(25).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColIvato).Value
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(26).Value = RigheCreazioneMultiplaDocumenti.Rows(i).Cells(NumColCodiceMagazzino).Value

                ' A customer discount overrides the row discounts copied above, unless the option
                ' to ignore it is checked.
                If F_Documenti.ScontoTEXTAnagrafica <> "" And NonUtilizzareScontoCliente.Checked = False Then
                    F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(6).Value = F_Documenti.ScontoTEXTAnagrafica
                    F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(7).Value = F_Documenti.Sconto1Anagrafica
                    F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(8).Value = F_Documenti.Sconto2Anagrafica
                End If

                ' The row's total comes from TotaleRiga on the just-filled row and is formatted
                ' with g_DecimaliValuta decimals.
                F_Documenti.Righe.Rows(F_Documenti.Righe.RowCount - 2).Cells(NumColSeriale).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)

                Application.DoEvents()

            Next

            ' Totals must be computed before saving. The flag suppresses the save confirmation
            ' prompt only for this call, then is reset.
            F_Documenti.CalcolaTotali()
            g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = True
            F_Documenti.SalvaDocumento_Click("", AcceptButton)
            g_NonVisualizzareMessaggioConfermaRegistrazioneDocumenti = False

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

            Application.DoEvents()

            F_Documenti.NuovoDocumento_Click("", AcceptButton)

        Next

        ' Keeps the minimized window size from being saved when the form closes.
        F_Documenti.NonSalvareDimensioniFormInChiusura = True

        If VerificaFormAperto("F_Documenti") = True Then
            F_Documenti.Close()
        End If

        Me.Enabled = True

        Me.Cursor = Cursors.Default

        ' Writes one log entry for the whole run, with the number of documents created and their
        ' type.
        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione multipla documenti (" & "Documenti creati: " & GrigliaClienti.RowCount & " - Tipo: " & CodicePrimoDocumento.Text & ")", False)
        End If

        ' Leaves the full progress bar visible until the timer fires after the message.
        TimerProgressBarEsportazione.Start()
        MsgBox("Procedura conclusa!", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Clears the progress bar and stops the timer, so it acts only once per run.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As System.Object, e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub


    ''' <summary>
    ''' Re-lays out the rows grid. Focus then moves to the warehouse column of the first row when
    ''' warehouses are shown, otherwise to the first column of the last row.
    ''' </summary>
    Private Sub VisualizzaMagazziniInRighe_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaMagazziniInRighe.MouseUp
        DimensionaGrigliaRighe()
        If VisualizzaMagazziniInRighe.Checked = True Then
            RigheCreazioneMultiplaDocumenti.Focus()
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(NumColCodiceMagazzino, 0)
        Else
            RigheCreazioneMultiplaDocumenti.Focus()
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
        End If
    End Sub

End Class
