' Changes the status of the deadlines checked in the Griglia grid to open, settled or unpaid, and
' keeps the related records in line in the same operation. ModificaStatoScadenzeSelezionate first
' rewrites TabellaScadenze and TabellaPagamentiScadenza in one multi-statement batch. It then
' rebuilds the TabellaPrimaNota movements from each deadline's payments and recalculates agent
' commissions, advancing ProgressBarMenu as it goes. Finally it logs the change and reloads the
' grid. The remaining handlers recolour buttons and filter options, reload the grid when a payment
' filter is clicked, and show or hide a placeholder label over Campo1Anagrafiche.
Imports MySql.Data.MySqlClient

Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' StatoTMP must be exactly "Saldata", "Aperta" or "Insoluta". Any other value skips the status
    ''' batch but still runs the movement and agent passes. Throughout, cell 15 is the selection
    ''' checkbox and cell 0 holds the deadline index. Cells 9 and 10 hold the amount, and only one
    ''' of them is expected to be positive.
    ''' </summary>
    Sub ModificaStatoScadenzeSelezionate(ByVal StatoTMP As String)
        Dim SQLCmd2 As New MySqlCommand
        Dim SQLCmd3 As New MySqlCommand
        Dim NumeroMovimento As Integer = 0
        Dim SQLS As String
        Dim SQLS1 As String
        Dim Str1 As String
        Dim StrConto As String
        Dim StrDescrizione As String
        Dim StrPagamento As String
        Dim RowCtrl As MySqlDataReader
        Dim J As Integer
        Dim IndiceFattura As Long
        Dim DataSaldoTMP As String
        Dim PagamentoTmp As Long
        Dim CartaCassaTMP As String

        ' The read-only licence stops here, before any prompt or database change.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim Msg As String = String.Empty
        Msg = "Attenzione questa operazione modificherà lo stato delle scadenze selezionate in: '" + StatoTMP + "', continuare?"

        ' The user confirms first, so answering No leaves the grid and database untouched.
        If MsgBox(Msg, MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        If SelezioneEffettuata() = False Then
            MsgBox("Attenzione selezionare le scadenze alle quali modificare lo stato!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        PagamentoTmp = 0

        DataSaldoTMP = ""

        ' Only settling asks for a date. An invalid entry cancels the whole operation before
        ' anything is written, so every later DateValue(DataSaldoTMP) call gets a value IsDateCris
        ' has accepted.
        If StatoTMP = "Saldata" Then
            DataSaldoTMP = InputBox("Indicare la data di saldo:", "Data saldo", FormatDateTime(Now.Date, DateFormat.ShortDate).ToString)
            If IsDateCris(DataSaldoTMP) = False Then
                MsgBox("Data di saldo non corretta, operazione annullata!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        End If

        SQLS = ""

        Dim MaxPrgRec As Integer = 0

        ' The progress maximum starts at one step per selected row and doubles for each extra pass
        ' that is enabled. With 3 selected rows and both passes on, it goes from 3 to 6 to 12.
        MaxPrgRec = ContaRigheSelezionate()
        If g_DisabilitaCreazioneAutomaticaMovimenti = False Then
            MaxPrgRec = MaxPrgRec + MaxPrgRec
        End If
        If g_EsistenzaAgenti = True Then
            MaxPrgRec = MaxPrgRec + MaxPrgRec
        End If

        ProgressBarMenu.Value = 0
        ProgressBarMenu.Maximum = MaxPrgRec


        Me.Cursor = Cursors.WaitCursor

        ' The first visible row is saved in a shared global before the grid is rebuilt at the end.
        g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex

        StrConto = ""
        StrDescrizione = ""
        StrPagamento = ""

        ' For settling, F_CercaInGriglia is shown twice as a picker, and the chosen values come
        ' back through the shared g_...Ricercata globals. These are reset before and after each
        ' call so stale results cannot leak between searches. Disposing the default instance first
        ' makes ShowDialog open a fresh form.
        If StatoTMP = "Saldata" Then
            g_IndiceRicercato = 0
            g_Descrizione1Ricercata = ""
            g_Descrizione2Ricercata = ""
            g_Descrizione3Ricercata = ""
            g_Descrizione4Ricercata = ""
            F_CercaInGriglia.Dispose()
            g_CosaCercareInGriglia_FormCercaInGriglia = "PagamentiSingoli"
            F_CercaInGriglia.ShowDialog()
            g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
            ' A zero index means nothing was chosen, so StrConto and StrDescrizione stay empty and
            ' empty strings are stored in the payment record.
            If g_IndiceRicercato <> 0 Then
                StrConto = g_Descrizione1Ricercata
                StrDescrizione = g_Descrizione2Ricercata
            End If
            g_IndiceRicercato = 0
            g_Descrizione1Ricercata = ""
            g_Descrizione2Ricercata = ""
            g_Descrizione3Ricercata = ""
            g_Descrizione4Ricercata = ""
            F_CercaInGriglia.Dispose()
            g_CosaCercareInGriglia_FormCercaInGriglia = "ContiPrimaNota"
            F_CercaInGriglia.ShowDialog()
            g_StringaDaCercareInGriglia_FormCercaInGriglia = ""
            ' The second search, on the first-note accounts, fills StrPagamento. Below it is
            ' written to the Conto column, while StrConto and StrDescrizione go to CodicePagamento
            ' and MetodoDiPagamento.
            If g_IndiceRicercato <> 0 Then
                StrPagamento = g_Descrizione1Ricercata
            End If
        End If

        Select Case StatoTMP
            Case "Saldata"

                SQLS = ""

                ' For each checked row this appends three statements to one batch. The first
                ' deletes the deadline's existing first-note movements. The second marks the
                ' deadline settled with no residual. The third inserts a manual "Saldo scadenza"
                ' payment whose amount comes from cell 11.
                For J = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(J).Cells(15).Value = True Then
                        SQLS = SQLS + "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ";"

                        SQLS = SQLS + "UPDATE TabellaScadenze SET "
                        SQLS = SQLS + "ResiduoDaPagare = null, "
                        If ConvertiInNumero(Griglia.Rows(J).Cells(10).FormattedValue) > 0 Then
                            ' Str always uses a period as the decimal separator, so the number
                            ' stays valid SQL whatever the regional settings are.
                            SQLS = SQLS + "TotaleImportoPagato = " + Str(ConvertiInNumero(Griglia.Rows(J).Cells(10).FormattedValue)) + ", "
                        End If
                        If ConvertiInNumero(Griglia.Rows(J).Cells(9).FormattedValue) > 0 Then
                            SQLS = SQLS + "TotaleImportoPagato = " + Str(ConvertiInNumero(Griglia.Rows(J).Cells(9).FormattedValue)) + ", "
                        End If
                        SQLS = SQLS + "Aperta = 0, "
                        SQLS = SQLS + "Saldata = 1, "
                        SQLS = SQLS + "Insoluta = 0 "
                        SQLS = SQLS + "WHERE indice = " & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ";"

                        SQLS = SQLS + "INSERT INTO TabellaPagamentiScadenza (IndiceAssociatoScadenza, DataPagamento, DescrizionePagamento, ImportoPagamento, RecordTemporaneo, RecordDaCancellare, TipoRecord, EsigibilitaIva, CodicePagamento, MetodoDiPagamento, Conto)"

                        SQLS = SQLS + "VALUES ("
                        SQLS = SQLS + "" & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ", "
                        SQLS = SQLS + "'" + ConvertiInDataPerDBMySQL(DateValue(DataSaldoTMP)) + "', "
                        SQLS = SQLS + "'Saldo scadenza', "
                        SQLS = SQLS + "" + Str(ConvertiInNumero(Griglia.Rows(J).Cells(11).FormattedValue)) + ","
                        SQLS = SQLS + "0,"
                        SQLS = SQLS + "0,"
                        SQLS = SQLS + "'Manuale', "
                        ' The row number J is appended to every parameter name so that rows
                        ' sharing the single SQLCmd2 batch get distinct parameters. For example,
                        ' row 4 uses @EsigibilitaIva4 and @Conto4.
                        SQLS = SQLS + "@EsigibilitaIva" & J & ", "
                        SQLCmd2.Parameters.AddWithValue("@EsigibilitaIva" & J, Griglia.Rows(J).Cells(21).FormattedValue)
                        SQLS = SQLS + "@CodicePagamento" & J & ", "
                        SQLCmd2.Parameters.AddWithValue("@CodicePagamento" & J, StrConto)
                        SQLS = SQLS + "@MetodoDiPagamento" & J & ", "
                        SQLCmd2.Parameters.AddWithValue("@MetodoDiPagamento" & J, StrDescrizione)
                        SQLS = SQLS + "@Conto" & J & " "
                        SQLCmd2.Parameters.AddWithValue("@Conto" & J, StrPagamento)
                        SQLS = SQLS + ");"

                        ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                        ProgressBarMenu.Refresh()

                    End If
                Next
            Case "Aperta"
                SQLS = ""
                ' Reopening deletes the movements and recomputes the residual as the deadline
                ' amount minus TotaleImportoPagatoScadenza for its index. An amount of 1000 with
                ' 300 already paid gives ResiduoDaPagare = 700 and TotaleImportoPagato = 300. No
                ' payment record is added or removed.
                For J = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(J).Cells(15).Value = True Then
                        SQLS = SQLS + "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ";"

                        SQLS = SQLS + "UPDATE TabellaScadenze SET "
                        If ConvertiInNumero(Griglia.Rows(J).Cells(10).FormattedValue) > 0 Then
                            SQLS = SQLS + "ResiduoDaPagare = " + Str(ConvertiInNumero(Griglia.Rows(J).Cells(10).FormattedValue) - TotaleImportoPagatoScadenza(Val(Griglia.Rows(J).Cells(0).Value))) + ", "
                        End If
                        If ConvertiInNumero(Griglia.Rows(J).Cells(9).FormattedValue) > 0 Then
                            SQLS = SQLS + "ResiduoDaPagare = " + Str(ConvertiInNumero(Griglia.Rows(J).Cells(9).FormattedValue) - TotaleImportoPagatoScadenza(Val(Griglia.Rows(J).Cells(0).Value))) + ", "
                        End If
                        SQLS = SQLS + "TotaleImportoPagato = " + Str(TotaleImportoPagatoScadenza(Val(Griglia.Rows(J).Cells(0).FormattedValue))) + ", "
                        SQLS = SQLS + "Aperta = 1, "
                        SQLS = SQLS + "Saldata = 0, "
                        SQLS = SQLS + "Insoluta = 0 "
                        SQLS = SQLS + "WHERE indice = " & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ";"

                        ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                        ProgressBarMenu.Refresh()
                    End If
                Next
            Case "Insoluta"
                SQLS = ""
                ' The unpaid status uses the same residual and paid-total calculation as reopening
                ' and differs only in the three flag columns.
                For J = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(J).Cells(15).Value = True Then
                        SQLS = SQLS + "DELETE from TabellaPrimaNota where IndiceAssociatoScadenza = " & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ";"

                        SQLS = SQLS + "UPDATE TabellaScadenze SET "
                        If ConvertiInNumero(Griglia.Rows(J).Cells(10).FormattedValue) > 0 Then
                            SQLS = SQLS + "ResiduoDaPagare = " + Str(ConvertiInNumero(Griglia.Rows(J).Cells(10).FormattedValue) - TotaleImportoPagatoScadenza(Val(Griglia.Rows(J).Cells(0).Value))) + ", "
                        End If
                        If ConvertiInNumero(Griglia.Rows(J).Cells(9).FormattedValue) > 0 Then
                            SQLS = SQLS + "ResiduoDaPagare = " + Str(ConvertiInNumero(Griglia.Rows(J).Cells(9).FormattedValue) - TotaleImportoPagatoScadenza(Val(Griglia.Rows(J).Cells(0).Value))) + ", "
                        End If
                        SQLS = SQLS + "TotaleImportoPagato = " + Str(TotaleImportoPagatoScadenza(Val(Griglia.Rows(J).Cells(0).FormattedValue))) + ", "
                        SQLS = SQLS + "Aperta = 0, "
                        SQLS = SQLS + "Saldata = 0, "
                        SQLS = SQLS + "Insoluta = 1 "
                        SQLS = SQLS + "WHERE indice = " & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ";"

                        ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                        ProgressBarMenu.Refresh()
                    End If
                Next
        End Select

        ' All statements for all selected rows run in one ExecuteNonQuery. If no row was checked
        ' or the status was unknown, the string is empty and nothing is sent.
        If SQLS <> "" Then
            SQLCmd2.CommandText = SQLS
            SQLCmd2.Connection = ConnessioneDB
            SQLCmd2.ExecuteNonQuery()
            SQLCmd2.Parameters.Clear()
            SQLCmd2.Dispose()
        End If

        SQLS = ""
        ' The second pass rebuilds first-note movements from the payments now stored for each
        ' checked deadline. For settled deadlines this includes the payment inserted just above.
        If g_DisabilitaCreazioneAutomaticaMovimenti = False Then
            For J = 0 To Griglia.RowCount - 1
                If Griglia.Rows(J).Cells(15).Value = True Then

                    CartaCassaTMP = ""
                    ' The direction comes from which amount column is positive: cell 9 means
                    ' Uscite and cell 10 means Entrate. If neither is positive the value stays
                    ' empty, and the amount later falls into the Uscite column.
                    If ConvertiInNumero(Griglia.Rows(J).Cells(9).FormattedValue) > 0 Then
                        CartaCassaTMP = "Uscite"
                    ElseIf ConvertiInNumero(Griglia.Rows(J).Cells(10).FormattedValue) > 0 Then
                        CartaCassaTMP = "Entrate"
                    End If
                    IndiceFattura = Val(Griglia.Rows(J).Cells(1).FormattedValue)

                    StrConto = ""
                    StrDescrizione = ""
                    StrPagamento = ""

                    ' The deadline index is taken from the grid value through Val, so it is a
                    ' number rather than quoted text in the SELECT.
                    SQLS1 = "Select * from TabellaPagamentiScadenza where IndiceAssociatoScadenza = " & Val(Griglia.Rows(J).Cells(0).FormattedValue)
                    SQLCmd2.CommandText = SQLS1
                    SQLCmd2.Connection = ConnessioneDB
                    RowCtrl = SQLCmd2.ExecuteReader
                    If RowCtrl.HasRows Then
                        While RowCtrl.Read()
                            StrConto = ""
                            StrDescrizione = ""
                            StrPagamento = ""

                            ' Only payments dated on or after g_DataInizioPrimaNota produce a
                            ' movement. Earlier payments are read but ignored.
                            If DateValue(RowCtrl.Item("DataPagamento")) >= g_DataInizioPrimaNota Then
                                If IsDBNull(RowCtrl.Item("Conto")) = False Then
                                    StrConto = RowCtrl.Item("Conto")
                                Else
                                    StrConto = ""
                                End If
                                If IsDBNull(RowCtrl.Item("CodicePagamento")) = False Then
                                    StrDescrizione = RowCtrl.Item("CodicePagamento")
                                Else
                                    StrDescrizione = ""
                                End If
                                If IsDBNull(RowCtrl.Item("MetodoDiPagamento")) = False Then
                                    StrPagamento = RowCtrl.Item("MetodoDiPagamento")
                                Else
                                    StrPagamento = ""
                                End If

                                ' Each qualifying payment appends one TabellaPrimaNota insert with
                                ' document index 0, tied to the deadline through
                                ' IndiceAssociatoScadenza.
                                SQLS = SQLS + "INSERT INTO TabellaPrimaNota (IndiceAssociatoDocumento, IndiceAssociatoScadenza, Data, Conto, Descrizione, Soggetto, Entrate, Uscite, CodicePagamento, DescrizionePagamento)"
                                SQLS = SQLS + "VALUES ("
                                SQLS = SQLS + "0, "
                                SQLS = SQLS + "" & Val(Griglia.Rows(J).Cells(0).FormattedValue) & ", "
                                SQLS = SQLS + "'" + ConvertiInDataPerDBMySQL(DateValue(RowCtrl.Item("DataPagamento"))) + "', "

                                ' A null Conto, CodicePagamento or MetodoDiPagamento becomes an
                                ' empty string literal. A non-null one becomes a parameter.
                                If IsDBNull(RowCtrl.Item("Conto")) = False Then
                                    SQLS = SQLS + "@ContoMov" & NumeroMovimento & ", "
                                    SQLCmd3.Parameters.AddWithValue("@ContoMov" & NumeroMovimento, Convert.ToString(RowCtrl.Item("Conto")))
                                Else
                                    SQLS = SQLS + "'', "
                                End If

                                ' The movement description is the grid's cell 6 followed by the
                                ' payment description in brackets. Mid cuts it to its first 255
                                ' characters.
                                Str1 = Griglia.Rows(J).Cells(6).FormattedValue & " (" & RowCtrl.Item("DescrizionePagamento") & ")"

                                SQLS = SQLS + "@DescrizioneMov" & NumeroMovimento & ", "
                                SQLCmd3.Parameters.AddWithValue("@DescrizioneMov" & NumeroMovimento, Mid(Str1, 1, 255))
                                SQLS = SQLS + "@SoggettoMov" & NumeroMovimento & ", "
                                SQLCmd3.Parameters.AddWithValue("@SoggettoMov" & NumeroMovimento, Convert.ToString(Griglia.Rows(J).Cells(4).FormattedValue))

                                ' The payment amount fills exactly one of the Entrate and Uscite
                                ' columns, and the other is set to null.
                                If CartaCassaTMP = "Entrate" Then
                                    SQLS = SQLS + "" + Str(ConvertiInNumero(RowCtrl.Item("ImportoPagamento"))) + ", "
                                    SQLS = SQLS + "null, "
                                Else
                                    SQLS = SQLS + "null, "
                                    SQLS = SQLS + "" + Str(ConvertiInNumero(RowCtrl.Item("ImportoPagamento"))) + ", "
                                End If
                                If IsDBNull(RowCtrl.Item("CodicePagamento")) = False Then
                                    SQLS = SQLS + "@CodicePagamentoMov" & NumeroMovimento & ", "
                                    SQLCmd3.Parameters.AddWithValue("@CodicePagamentoMov" & NumeroMovimento, Convert.ToString(RowCtrl.Item("CodicePagamento")))
                                Else
                                    SQLS = SQLS + "'', "
                                End If
                                If IsDBNull(RowCtrl.Item("MetodoDiPagamento")) = False Then
                                    SQLS = SQLS + "@MetodoDiPagamentoMov" & NumeroMovimento & " "
                                    SQLCmd3.Parameters.AddWithValue("@MetodoDiPagamentoMov" & NumeroMovimento, Convert.ToString(RowCtrl.Item("MetodoDiPagamento")))
                                Else
                                    SQLS = SQLS + "'' "
                                End If
                                SQLS = SQLS + ");"
                                ' NumeroMovimento is never reset, so parameter names stay unique
                                ' across every payment of every row sent in the single SQLCmd3
                                ' batch.
                                NumeroMovimento = NumeroMovimento + 1
                            End If
                        End While
                    End If
                    ' The reader is closed before the next row reuses SQLCmd2 on the same
                    ' connection, because the connection allows only one open reader at a time.
                    ' The inserts are collected and run only after the loop for the same reason.
                    RowCtrl.Close()

                    ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                    ProgressBarMenu.Refresh()

                End If
            Next

            If SQLS <> "" Then
                SQLCmd3.CommandText = SQLS
                SQLCmd3.Connection = ConnessioneDB
                SQLCmd3.ExecuteNonQuery()
                SQLCmd3.Parameters.Clear()
                SQLCmd3.Dispose()
                SQLCmd2.Dispose()
            End If
        End If

        ' The agent pass runs once per checked row, passing the value of cell 1 to
        ' AggiornaSituazioneProvvigioniMaturateAgente.
        If g_EsistenzaAgenti = True Then
            For J = 0 To Griglia.RowCount - 1
                If Griglia.Rows(J).Cells(15).Value = True Then
                    AggiornaSituazioneProvvigioniMaturateAgente(Val(Griglia.Rows(J).Cells(1).FormattedValue))

                    ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                    ProgressBarMenu.Refresh()
                End If
            Next
        End If

        ' These two F_PrimoAvvio flags, named for refreshing its dashboard and deadline views on
        ' activation, are raised after every change of status.
        F_PrimoAvvio.AggiornaSituazioneDashboardInActivated = True
        F_PrimoAvvio.AggiornaSituazioneScadenzeInActivated = True


        Indice.Text = ""

        If g_DisabilitaLogOperazioni = False Then
            ' ContaRigheSelezionate is called before AggiornaGriglia, while the checkboxes still
            ' show the rows that were changed, so the logged count matches them.
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica stato scadenze selezionate (Scadenze modificate: " & ContaRigheSelezionate() & " - Nuovo stato: " & StatoTMP & ")", False)
        End If

        ProgressBarMenu.Value = 0
        ProgressBarMenu.Refresh()

        ' The grid is reloaded from the database, so it shows the new statuses and residuals.
        AggiornaGriglia()

        Me.Cursor = Cursors.Default

        F_MsgBox.ShowDialog()

    End Sub

    ''' <summary>
    ''' Each of the three status menu items passes the exact literal that the Select Case in
    ''' ModificaStatoScadenzeSelezionate matches.
    ''' </summary>
    Private Sub ApertaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApertaToolStripMenuItem.Click
        ModificaStatoScadenzeSelezionate("Aperta")
    End Sub

    Private Sub SaldataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaldataToolStripMenuItem.Click
        ModificaStatoScadenzeSelezionate("Saldata")
    End Sub

    Private Sub InsolutaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsolutaToolStripMenuItem.Click
        ModificaStatoScadenzeSelezionate("Insoluta")
    End Sub

    ''' <summary>
    ''' A disabled button gets white text and an enabled one black.
    ''' </summary>
    Private Sub CancellazioneMultipla_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellazioneMultipla.EnabledChanged
        If CancellazioneMultipla.Enabled = True Then
            CancellazioneMultipla.ForeColor = Color.Black
        Else
            CancellazioneMultipla.ForeColor = Color.White
        End If
    End Sub

    Private Sub InserisciScadenza_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciScadenza.EnabledChanged
        If InserisciScadenza.Enabled = True Then
            InserisciScadenza.ForeColor = Color.Black
        Else
            InserisciScadenza.ForeColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Clicking any payment-type filter reloads the grid, so it uses the option state after the
    ''' click.
    ''' </summary>
    Private Sub TuttiTipiPagamento_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TuttiTipiPagamento.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub PagamentoRiba_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PagamentoRiba.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub PagamentoBonifico_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PagamentoBonifico.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub PagamentoAltro_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PagamentoAltro.MouseUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Each checked payment-type option takes ColoreCheck's background colour as its text colour,
    ''' and unchecked options return to black. On Error Resume Next lets the remaining assignments
    ''' run if one of them fails, and On Error GoTo 0 turns normal error handling back on
    ''' afterwards.
    ''' </summary>
    Sub ColoraTipoPagamento()
        On Error Resume Next

        If TuttiTipiPagamento.Checked = True Then
            TuttiTipiPagamento.ForeColor = ColoreCheck.BackColor
        Else
            TuttiTipiPagamento.ForeColor = Color.Black
        End If
        If PagamentoBonifico.Checked = True Then
            PagamentoBonifico.ForeColor = ColoreCheck.BackColor
        Else
            PagamentoBonifico.ForeColor = Color.Black
        End If
        If PagamentoAltro.Checked = True Then
            PagamentoAltro.ForeColor = ColoreCheck.BackColor
        Else
            PagamentoAltro.ForeColor = Color.Black
        End If
        If PagamentoRiba.Checked = True Then
            PagamentoRiba.ForeColor = ColoreCheck.BackColor
        Else
            PagamentoRiba.ForeColor = Color.Black
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Every change to a payment-type option recolours all four options, so the previously checked
    ''' one goes back to black as well.
    ''' </summary>
    Private Sub TuttiTipiPagamento_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TuttiTipiPagamento.CheckedChanged
        ColoraTipoPagamento()
    End Sub

    Private Sub PagamentoRiba_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PagamentoRiba.CheckedChanged
        ColoraTipoPagamento()
    End Sub

    Private Sub PagamentoBonifico_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PagamentoBonifico.CheckedChanged
        ColoraTipoPagamento()
    End Sub

    Private Sub PagamentoAltro_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PagamentoAltro.CheckedChanged
        ColoraTipoPagamento()
    End Sub

    ''' <summary>
    ''' Clicking the placeholder label hides it and moves focus into the field beneath it.
    ''' </summary>
    Private Sub LabelCampo1Anagrafiche_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo1Anagrafiche.Click
        LabelCampo1Anagrafiche.Visible = False
        Campo1Anagrafiche.Focus()
    End Sub

    ''' <summary>
    ''' When the field loses focus, the placeholder comes back only if the field is empty.
    ''' </summary>
    Private Sub Campo1Anagrafiche_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1Anagrafiche.LostFocus
        If Campo1Anagrafiche.Text = "" Then
            LabelCampo1Anagrafiche.Visible = True
        Else
            LabelCampo1Anagrafiche.Visible = False
        End If
    End Sub

End Class
