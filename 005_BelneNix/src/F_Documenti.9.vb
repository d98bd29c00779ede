' Provides backward navigation through stored documents by number, checks run before saving a
' number or date, a check for active document types, and agent selection that writes commission
' percentages into the rows grid. Each query is built as text in the shared g_Comando and run on
' the shared ConnessioneDB, with the document code and group bound as parameters while numbers and
' years are concatenated as literals. Numbering scope is the document code alone when
' GruppoNumerazione is empty, or all document types sharing that group through the join on
' TabellaTipiDiDocumenti. Agente and CodiceAgente are kept index-aligned, so CaricaAgenti fills
' both in the same order.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports BelneNix.FunzioniGenerali

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Steps back within the same year and numbering scope. If any lower number exists, the number
    ''' drops by exactly one and the document with that exact number is loaded. For example, from 5
    ''' with number 4 missing, the form is cleared but shows 4, and the next click tries 3. If no
    ''' lower number exists, the highest-numbered document of the previous year is loaded instead.
    ''' </summary>
    Private Sub Indietro_Click(sender As Object, e As System.EventArgs) Handles Indietro.Click
        Dim Comando As New MySqlCommand
        Dim NumeroDocumentoIndietro As Long
        Dim Leggi As MySqlDataReader


        ' Unsaved edits are offered to VerificaModificato first, and a False result cancels the
        ' navigation entirely.
        If Modificato = True Then
            If VerificaModificato() = False Then
                Exit Sub
            End If
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Both navigation buttons stay disabled while the queries run, so a second click cannot
        ' start overlapping navigation. They are re-enabled at the end.
        Avanti.Enabled = False
        Indietro.Enabled = False

        ' The same command object is reused for every query below, so these parameters are added
        ' once and only CommandText changes afterwards.
        Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
        Comando.Parameters.AddWithValue("@GruppoNumerazione", GruppoNumerazione.Text)


        ' The year comes from DateValue of DataDocumento, so the date text must be parseable. Val
        ' turns non-numeric number text into 0, which finds no lower number.
        If GruppoNumerazione.Text = "" Then
            g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where numerodocumento < " & Val(NumeroDocumento.Text) & _
                        "  and CodiceDocumento = @CodiceDocumento and year(datadocumento) = " & _
                         Year(DateValue(DataDocumento.Text)) & " order by numerodocumento "
        Else
            g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaDocumenti.numerodocumento < " & Val(NumeroDocumento.Text) & " and TabellaTipiDiDocumenti.Gruppo = @GruppoNumerazione and year(TabellaDocumenti.datadocumento) = " & _
                         Year(DateValue(DataDocumento.Text)) & " order by TabellaDocumenti.numerodocumento "
        End If

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Leggi = Comando.ExecuteReader

        ' Only the presence of a lower number is tested here. The rows are never read, so the
        ' ordering has no effect.
        If Leggi.HasRows = True Then
            Leggi.Close()
            ' The step is always one, not a jump to the nearest existing lower number. Gaps in the
            ' numbering therefore show an empty form instead of skipping.
            NumeroDocumento.Text = Val(NumeroDocumento.Text) - 1
            NumeroDocumentoIndietro = Val(NumeroDocumento.Text)
            If GruppoNumerazione.Text = "" Then
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where numerodocumento = " & Val(NumeroDocumento.Text) & _
                            "  and CodiceDocumento = @CodiceDocumento and year(datadocumento) = " & _
                             Year(DateValue(DataDocumento.Text)) & " "
            Else
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaDocumenti.numerodocumento = " & Val(NumeroDocumento.Text) & " and TabellaTipiDiDocumenti.Gruppo = @GruppoNumerazione and year(TabellaDocumenti.datadocumento) = " & _
                             Year(DateValue(DataDocumento.Text)) & " "
            End If
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Leggi = Comando.ExecuteReader

            ' The decremented number exists, so its Indice is read before the reader is closed,
            ' and CaricaDocumento loads the record from Indice.
            If Leggi.HasRows = True Then
                Leggi.Read()
                PulisciCampi()

                Indice.Text = Leggi.Item("IndiceTMP")

                Leggi.Close()

                Call CaricaDocumento()


            Else
                Leggi.Close()
                Call PulisciCampi()
                ' The number is written back after PulisciCampi, so the form keeps showing the
                ' decremented number and the next click continues from it.
                NumeroDocumento.Text = NumeroDocumentoIndietro
            End If
        Else
            ' No lower number exists in this year, so the search moves to the previous year. For
            ' example, document 1 dated 2024 looks at 2023.
            Leggi.Close()
            If GruppoNumerazione.Text = "" Then
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where CodiceDocumento = " & _
                              "@CodiceDocumento and year(datadocumento) = " & _
                                  Year(DateValue(DataDocumento.Text)) - 1 & " "
            Else
                g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = @GruppoNumerazione and year(TabellaDocumenti.datadocumento) = " & _
                          Year(DateValue(DataDocumento.Text)) - 1 & " "
            End If
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Leggi = Comando.ExecuteReader

            ' The first query only proves the previous year has documents. This second query sorts
            ' descending, so its first row is the highest number of that year.
            If Leggi.HasRows = True Then
                If GruppoNumerazione.Text = "" Then
                    g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti where CodiceDocumento = " & _
                                "@CodiceDocumento and year(datadocumento) = " & _
                                Year(DateValue(DataDocumento.Text)) - 1 & " order by numerodocumento desc"
                Else
                    g_Comando = " select TabellaDocumenti.Indice as IndiceTMP from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento  where TabellaTipiDiDocumenti.Gruppo = @GruppoNumerazione and year(TabellaDocumenti.datadocumento) = " & _
                                 Year(DateValue(DataDocumento.Text)) - 1 & " order by TabellaDocumenti.numerodocumento desc"
                End If
                ' The reader has to be closed before the connection runs another command, because
                ' a MySQL connection allows only one open reader.
                Leggi.Close()


                Comando.CommandText = g_Comando
                Comando.Connection = ConnessioneDB
                Leggi = Comando.ExecuteReader

                If Leggi.HasRows = True Then
                    Leggi.Read()
                    PulisciCampi()

                    Indice.Text = Leggi.Item("IndiceTMP")

                    Leggi.Close()

                    Call CaricaDocumento()


                Else

                    ' The previous year has no matching document, so the current form is left
                    ' unchanged.
                    Leggi.Close()

                End If
            Else
                Leggi.Close()
            End If

        End If

        Me.Cursor = Cursors.Default

        Avanti.Enabled = True
        Indietro.Enabled = True
        ' Modificato is cleared even when nothing was loaded.
        Modificato = False
    End Sub

    ''' <summary>
    ''' Returns True and shows a message when the typed number and year already belong to another
    ''' record. The check runs first for the same document code, then across the numbering group. A
    ''' found row whose Indice equals the form's own Indice is the document itself and does not
    ''' count as a clash.
    ''' </summary>
    Public Function EsistenzaNumeroDocumento() As Boolean
        Dim Comando As New MySqlCommand
        Dim Leggi As MySqlDataReader

        EsistenzaNumeroDocumento = False

        Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
        Comando.Parameters.AddWithValue("@GruppoNumerazione", GruppoNumerazione.Text)

        g_Comando = "Select Indice FROM TabellaDocumenti WHERE TabellaDocumenti.CodiceDocumento = " & _
                    "@CodiceDocumento and year(datadocumento) = " & Year(DateValue(DataDocumento.Text)) & _
                    " and TabellaDocumenti.numerodocumento = " & Val(NumeroDocumento.Text) & ""


        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Leggi = Comando.ExecuteReader

        If Leggi.HasRows = True Then
            Leggi.Read()
            ' Only the first returned row is compared with the form's Indice.
            If Leggi.Item("Indice") <> Val(Indice.Text) Then
                EsistenzaNumeroDocumento = True
                MsgBox("Attenzione il numero documento immesso esiste già, impossibile memorizzare!", MsgBoxStyle.Information)
            End If
        End If
        Leggi.Close()
        ' The group-wide check runs only when the code-level check found no clash and a group is
        ' set. The empty Then branch skips it otherwise.
        If EsistenzaNumeroDocumento = True Or GruppoNumerazione.Text = "" Then
        Else
            g_Comando = " select TabellaDocumenti.Indice from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " & _
                        " where TabellaTipiDiDocumenti.Gruppo = @GruppoNumerazione and year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumento.Text)) & _
                        " and TabellaDocumenti.numerodocumento = " & Val(NumeroDocumento.Text) & ""


            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            Leggi = Comando.ExecuteReader

            If Leggi.HasRows = True Then
                Leggi.Read()
                If Leggi.Item("Indice") <> Val(Indice.Text) Then
                    MsgBox("Attenzione il numero documento immesso esiste già, ed è stato utilizzato per un documento che segue la stessa numerazione, impossibile memorizzare!", MsgBoxStyle.Information)
                    EsistenzaNumeroDocumento = True
                End If
            End If
            Leggi.Close()
        End If

    End Function

    ''' <summary>
    ''' Returns True when dates and numbers are out of order within the year and scope. A clash is
    ''' another document with a later date but a smaller number, or an earlier date but a larger
    ''' number. For example, saving number 5 dated 10 March clashes with number 4 dated 12 March.
    ''' Documents with the same date never clash.
    ''' </summary>
    Public Function EsistenzaDataDocumentoAntecedente() As Boolean
        Dim Comando As New MySqlCommand
        Dim Leggi As MySqlDataReader


        EsistenzaDataDocumentoAntecedente = False

        Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
        Comando.Parameters.AddWithValue("@GruppoNumerazione", GruppoNumerazione.Text)

        If GruppoNumerazione.Text = "" Then
            ' The date is passed through ConvertiInDataPerDBMySQL and embedded as a quoted
            ' literal, so its output must be a date format MySQL accepts.
            g_Comando = " Select Indice FROM TabellaDocumenti WHERE TabellaDocumenti.CodiceDocumento = @CodiceDocumento" & _
                        " and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumento.Text)) & _
                        "  and ((TabellaDocumenti.datadocumento > '" & _
                        ConvertiInDataPerDBMySQL(CType(DateValue(DataDocumento.Text), String)) & "' and TabellaDocumenti.numerodocumento < " & _
                        Val(NumeroDocumento.Text) & ")" & _
                        "  or (TabellaDocumenti.datadocumento < '" & _
                      ConvertiInDataPerDBMySQL(CType(DateValue(DataDocumento.Text), String)) & "' and TabellaDocumenti.numerodocumento > " & _
                        Val(NumeroDocumento.Text) & "))"
        Else
            g_Comando = " select TabellaDocumenti.Indice from TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " & _
                       " where TabellaTipiDiDocumenti.Gruppo = " & _
                       "@GruppoNumerazione and Year(TabellaDocumenti.datadocumento) = " & Year(DateValue(DataDocumento.Text)) & _
                       "  and ((TabellaDocumenti.datadocumento > '" & _
                        ConvertiInDataPerDBMySQL(CType(DateValue(DataDocumento.Text), String)) & "' and TabellaDocumenti.numerodocumento < " & _
                        Val(NumeroDocumento.Text) & ")" & _
                        "  or (TabellaDocumenti.datadocumento < '" & _
                       ConvertiInDataPerDBMySQL(CType(DateValue(DataDocumento.Text), String)) & "' and TabellaDocumenti.numerodocumento > " & _
                        Val(NumeroDocumento.Text) & " )) "

        End If

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Leggi = Comando.ExecuteReader

        If Leggi.HasRows = True Then
            Leggi.Read()
            ' As in EsistenzaNumeroDocumento, a row that is the document itself is ignored. Only
            ' the first offending row is examined.
            If Leggi.Item("Indice") <> Val(Indice.Text) Then
                EsistenzaDataDocumentoAntecedente = True
                MsgBox("Attenzione, ci sono incongruenze nella data del documento (non può essere inferiore a quella di un documento precedente o maggiore di quella di un documento successivo), impossibile memorizzare!", MsgBoxStyle.Information)
            End If
        End If
        Leggi.Close()
    End Function

    ''' <summary>
    ''' Returns True when at least one document type has Attivo = 1. Only the presence of rows is
    ''' checked.
    ''' </summary>
    Public Function ControllaEsistenzaDocumentiConfigurati() As Boolean
        Dim Comando As New MySqlCommand
        Dim Leggi As MySqlDataReader


        ControllaEsistenzaDocumentiConfigurati = False


        g_Comando = "Select Indice FROM TabellaTipiDiDocumenti where Attivo = 1 "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Leggi = Comando.ExecuteReader

        If Leggi.HasRows = True Then
            ControllaEsistenzaDocumentiConfigurati = True
        End If
        Leggi.Close()

    End Function

    ''' <summary>
    ''' Setting CodiceAgente's index raises its handler, which assigns the same index back to
    ''' Agente. A ComboBox raises SelectedIndexChanged only on an actual change, so the mirroring
    ''' stops after one round.
    ''' </summary>
    Private Sub Agente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Agente.SelectedIndexChanged


        CodiceAgente.SelectedIndex = Agente.SelectedIndex
        Call DimensionaGrigliaRighe()
        Call CaricaDatiAgente()
        Modificato = True
    End Sub

    ''' <summary>
    ''' This handler only mirrors the index. The grid sizing and agent data are handled by Agente's
    ''' handler, which the index change raises.
    ''' </summary>
    Private Sub CodiceAgente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceAgente.SelectedIndexChanged

        Agente.SelectedIndex = CodiceAgente.SelectedIndex


    End Sub

    ''' <summary>
    ''' The visible texts are saved and restored around Items.Clear, so the displayed agent survives
    ''' the refill. Both lists get a blank entry at index 0, then rows from TabellaAgenti in the
    ''' same order, so the same index means the same agent in each. DataSetGenericoDiAppoggio must
    ''' already hold that table.
    ''' </summary>
    Public Sub CaricaAgenti()
        Dim OldValue As String
        Dim QuanteVolte As Integer

        OldValue = Agente.Text
        Agente.Text = ""
        Agente.Items.Clear()
        Agente.Text = OldValue

        OldValue = CodiceAgente.Text
        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()
        CodiceAgente.Text = OldValue

        CodiceAgente.Items.Add("")
        Agente.Items.Add("")

        For QuanteVolte = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(QuanteVolte).Item("Codice").ToString)
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(QuanteVolte).Item("Agente").ToString)
        Next
    End Sub

    ''' <summary>
    ''' While a document is loading, only TipoPercentualeAgente is refreshed. Otherwise the
    ''' percentage label and the per-group flag are reloaded and the row percentages may be
    ''' rewritten.
    ''' </summary>
    Public Sub CaricaDatiAgente()
        Me.Cursor = Cursors.WaitCursor

        TipoPercentualeAgente.Text = ""
        If CaricamentoDocumentoInCorso = False Then

            If CodiceAgente.Text <> "" Then
                ' The label holds text such as "(5 %)". InserisciPercentualeProvvigioneInRighe
                ' reads it back through ConvertiInNumero, so this format has to stay convertible.
                PercentualeProvvigioneAgente.Text = "(" & TrovaPercentualeAgente(CodiceAgente.Text) & " %)"
                EsistenzaProvvigioniPerGruppo.Checked = ControllaEsistenzaProvvigioniPerGruppo(CodiceAgente.Text)
            Else
                PercentualeProvvigioneAgente.Visible = False
                PercentualeProvvigioneAgente.Text = ""
                EsistenzaProvvigioniPerGruppo.Checked = False
            End If
            ' The user is asked only outside transformation and grouping. RowCount > 1 means at
            ' least one real row besides the grid's trailing new row. Clearing the agent or having
            ' no rows removes every percentage instead.
            If CliccatoTrasformaDocumentoIn = False And g_RaggruppamentoDocumentiInCorso = False Then
                If CodiceAgente.Text <> "" And Righe.RowCount > 1 Then
                    If MsgBox("Impostare le percentuali di provvigione dell'agente " & Chr(34) & Agente.Text & Chr(34) & " alle righe del documento?",
                              MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                        Call InserisciPercentualeProvvigioneInRighe()
                    End If
                Else
                    Call RimuoviPercentualeProvvigioneInRighe()
                End If
            End If

            ' During grouping the percentages are applied without asking.
            If g_RaggruppamentoDocumentiInCorso = True Then
                Call InserisciPercentualeProvvigioneInRighe()
            End If

        End If

        If CodiceAgente.Text <> "" Then
            TipoPercentualeAgente.Text = TrovaTipoPercentualeAgente(CodiceAgente.Text)
        Else
            TipoPercentualeAgente.Text = ""
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes the commission into column 5 for each row except the trailing new row. A row is
    ''' filled only when the agent percentage and the values in columns 3 and 4 are all non-zero.
    ''' </summary>
    Public Sub InserisciPercentualeProvvigioneInRighe()
        Dim QuanteVolte As Integer
        Dim PercentualeAgenteGruppo As Double = 0
        Me.Cursor = Cursors.WaitCursor
        If EsistenzaProvvigioniPerGruppo.Checked = False Then
            For QuanteVolte = 0 To Righe.RowCount - 2
                If ConvertiInNumero(PercentualeProvvigioneAgente.Text) <> 0 _
                    And ConvertiInNumero(Righe.Rows(QuanteVolte).Cells(3).FormattedValue) <> 0 _
                    And ConvertiInNumero(Righe.Rows(QuanteVolte).Cells(4).FormattedValue) <> 0 Then
                    Righe.Rows(QuanteVolte).Cells(5).Value = ConvertiInNumero(PercentualeProvvigioneAgente.Text)
                End If
            Next
        Else
            For QuanteVolte = 0 To Righe.RowCount - 2
                If ConvertiInNumero(PercentualeProvvigioneAgente.Text) <> 0 _
                    And ConvertiInNumero(Righe.Rows(QuanteVolte).Cells(3).FormattedValue) <> 0 _
                    And ConvertiInNumero(Righe.Rows(QuanteVolte).Cells(4).FormattedValue) <> 0 Then

                    ' With per-group commissions enabled, the group is looked up from column 0 of
                    ' the row. A positive group percentage wins, otherwise the agent's own
                    ' applies. For example, agent 5% with group 8% gives 8, and with group 0 gives
                    ' 5.
                    PercentualeAgenteGruppo = TrovaPercentualeAgenteGruppo(CodiceAgente.Text, Trim(Righe.Rows(QuanteVolte).Cells(0).FormattedValue))
                    If PercentualeAgenteGruppo > 0 Then
                        Righe.Rows(QuanteVolte).Cells(5).Value = PercentualeAgenteGruppo
                    Else
                        Righe.Rows(QuanteVolte).Cells(5).Value = ConvertiInNumero(PercentualeProvvigioneAgente.Text)
                    End If

                End If
            Next
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empties column 5 on every row except the trailing new row, whatever value it held.
    ''' </summary>
    Public Sub RimuoviPercentualeProvvigioneInRighe()
        Dim QuanteVolte As Integer

        For QuanteVolte = 0 To Righe.RowCount - 2
            Righe.Rows(QuanteVolte).Cells(5).Value = ""
        Next

    End Sub


End Class
