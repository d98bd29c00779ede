' The main form reloads its menus and information tabs when it is activated, and it controls how
' the work session ends when the form closes. On activation, a set of "InActivated" flags plus
' g_PrimoAvvio decide which sections reload. The flags and g_PrimoAvvio are then cleared, so the
' first activation loads everything and later ones reload only what other code has flagged. A user
' close asks for confirmation and defers the session end through BeginInvoke. The form really
' closes only when g_PuoiChiudereFormPrimoAvvio is true; it then saves its size, its selected tab
' and the variables, and closes both database connections.
Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form


#Region "Funzioni"

    ''' <summary>
    ''' Runs on every activation, so each block below is guarded by a flag to avoid reloading data
    ''' that has not been asked for.
    ''' </summary>
    Private Sub F_PrimoAvvio_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


        ' Set when the documents block has already filled the deadlines grid, so the deadlines
        ' block below does not fill it a second time.
        Dim ApriPanelDocumenti As Boolean = False


        'aggiorno griglia informativa
        CompilaGrigliaInfoSoftware()


        ' Visibility is recomputed on every activation from the global multi-warehouse setting.
        If g_EsistenzaPiuMagazzini Then
            SpostamentoArticoli.Visible = True
        Else
            SpostamentoArticoli.Visible = False
        End If

        MovimentiSeriale.Text = "Movimenti " & g_NomeCodiceIdentificativoArticolo

        '--------------------------------------------------------------------------
        ' chiamo funzione che carica i dati nelle variabili globali.
        '--------------------------------------------------------------------------
        If CaricaParametriInActivated Then
            ' Unlike most blocks, this one ignores g_PrimoAvvio and runs only when its flag is
            ' set; the flag is cleared at once, so each request loads the parameters once.
            CaricaParametri()
            CaricaParametriInActivated = False
        End If

        '--------------------------------------------------------------------------
        ' aggiorno la situazione dei magazzini nel menu in alto.
        '--------------------------------------------------------------------------
        If AggiornaSituazioneMagazziniInActivated Then
            AggiornaSezionePerMultimagazzino()
            AggiornaSituazioneMagazziniInActivated = False
        End If

        '--------------------------------------------------------------------------
        ' funzione per impostare i documenti da visualizzare nel menù
        ' in orizzontale.
        '--------------------------------------------------------------------------
        If AggiornaSituazioneDocumentiInMenuInActivated Or g_PrimoAvvio Then
            ' Both menu lists reload together on first start or on request.
            CaricaDocumentiInMenu()
            CaricaDocumentiIngressoInMenu()
            AggiornaSituazioneDocumentiInMenuInActivated = False
        End If

        '--------------------------------------------------------------------------
        ' controllo la presenza di appuntamenti odierni
        '--------------------------------------------------------------------------
        If EseguiControlloPresenzaAppuntamentoOdiernoInActivated Or g_PrimoAvvio Then
            ControllaEsistenzaAppuntamentoOdierno()
            EseguiControlloPresenzaAppuntamentoOdiernoInActivated = False
        End If

        '--------------------------------------------------------------------------
        ' aggiorno la situazione della dashboard
        '--------------------------------------------------------------------------
        If PanelInfo.TabPages.Contains(TabPageDashboard) Then
            ' Each tab block first checks that its page is still in PanelInfo, so an absent tab
            ' costs no loading, though its flag is still cleared further down.
            If AggiornaSituazioneDashboardInActivated Or g_PrimoAvvio Then

                ValorizzaValoriAndamento()

                ' The grids are sized before the comparison grid is filled, and the chart is drawn
                ' last from that data.
                DimensionaGriglia()
                DimensionaGrigliaAnniMesi()
                CaricaGrigliaConfrontoAnniMesi()

                AggiornaGraficoConfrontoAnniMesi()

            End If
        End If

        '--------------------------------------------------------------------------
        ' aggiorno la situazione dei documenti da evadere
        '--------------------------------------------------------------------------
        If PanelInfo.TabPages.Contains(TabPageDocumenti) Then
            If AggiornaSituazioneDocumentiInActivated Or g_PrimoAvvio Then
                InserisciUltimiDocumentiInGriglia()
                InserisciScadenzeInGriglia()
                ' Recorded so the deadlines tab block reuses this load instead of calling the same
                ' method again.
                ApriPanelDocumenti = True
            End If
        End If


        '--------------------------------------------------------------------------
        ' aggiorno la situazione delle  scadenze
        '--------------------------------------------------------------------------
        If PanelInfo.TabPages.Contains(TabPageAutomezzi) Then
            If AggiornaSituazioneAutomezziInActivated Or g_PrimoAvvio Then
                InserisciScadenzeAutomezziAziendali()
            End If
        End If

        '--------------------------------------------------------------------------
        ' aggiorno la situazione dei memo
        '--------------------------------------------------------------------------
        If PanelInfo.TabPages.Contains(TabPageMemo) Then
            If AggiornaSituazioneMemoInActivated Or g_PrimoAvvio Then
                InserisciMemo()
            End If
        End If

        '--------------------------------------------------------------------------
        ' aggiorno la situazione delle  scadenze
        '--------------------------------------------------------------------------
        If PanelInfo.TabPages.Contains(TabPageScadenze) Then
            If AggiornaSituazioneScadenzeInActivated Or g_PrimoAvvio Then
                ' Example: on first start with both the documents and the deadlines tabs present,
                ' InserisciScadenzeInGriglia runs once, from the documents block; with the
                ' documents tab absent, it runs here.
                If Not ApriPanelDocumenti Then
                    InserisciScadenzeInGriglia()
                End If
            End If
        End If

        '--------------------------------------------------------------------------
        ' aggiorno la situazione degli articoli sottoscorta
        '--------------------------------------------------------------------------
        If PanelInfo.TabPages.Contains(TabPageSottoscorta) Then
            ' The under-stock tab also reloads when the documents flag is set, and the four
            ' CaricaCampo calls run before the article list is inserted.
            If AggiornaSituazioneDocumentiInActivated Or AggiornaSituazioneSottoscortaInActivated Or g_PrimoAvvio Then
                CaricaCampo1()
                CaricaCampo2()
                CaricaCampo3()
                CaricaCampo4()
                InserisciArticoliSottoScorta()
            End If
        End If

        ' These flags are cleared whether or not their tab was present, so a refresh asked for an
        ' absent tab is dropped rather than kept for later.
        AggiornaSituazioneDocumentiInActivated = False
        AggiornaSituazioneSottoscortaInActivated = False
        AggiornaSituazioneScadenzeInActivated = False
        AggiornaSituazioneMemoInActivated = False
        AggiornaSituazioneAutomezziInActivated = False
        AggiornaSituazioneDashboardInActivated = False


        If g_PrimoAvvio Then
            If Not g_DisabilitaLogOperazioni Then
                ' The access is logged only on the first activation and only while operation
                ' logging is enabled.
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Accesso", False)
            End If
        End If

        ' Cleared last so that every block above still sees the first-start state on that first
        ' activation.
        g_PrimoAvvio = False

    End Sub


    Private Sub F_PrimoAvvio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        '--------------------------------------------------------------------------------
        ' se voglio chiudere con la x mi fa apparire un messaggio
        '--------------------------------------------------------------------------------
        If e.CloseReason = CloseReason.UserClosing And CliccatoSuX = False Then
            ' Only a user close not yet confirmed reaches the question; after Yes, CliccatoSuX
            ' stays true and further closes skip it.
            If g_PuoiChiudereFormPrimoAvvio = False Then
                ' Answering No leaves CliccatoSuX false, and the cancel below keeps the form open.
                If MsgBox("Terminare la sessione di lavoro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    'Form ancora visibile
                    CliccatoSuX = True
                    ' The session ends once this closing is over (cancelled below): a form closed
                    ' again from inside its own closing raises no closing event under Mono, and
                    ' the session's settings would not be saved.
                    BeginInvoke(New EventHandler(AddressOf TerminaSessione_Click), "", EventArgs.Empty)

                End If
            End If
        End If
        '--------------------------------------------------------------------------------
        ' se la condizione del messaggio per chiudere è falsa mi annulla la chiusura
        '--------------------------------------------------------------------------------
        If g_PuoiChiudereFormPrimoAvvio = False Then
            ' While the global flag is false, every close is cancelled, even after Yes; the form
            ' closes only on a later close once the flag is true.
            e.Cancel = True
        Else

            SalvaDimensioniForm()

            ' Reading the selected tab can raise an error; the handler stores an empty name and
            ' resumes with the statement after the failing one.
            On Error GoTo Errore_F_PrimoAvvio
            If PanelInfo.SelectedTab.Name <> "" Then
                ScriviVarString("F_PrimoAvvio_TabSelezionato", PanelInfo.SelectedTab.Name)
            End If
            ' Turns the handler off so that errors in the saving steps below are not routed to the
            ' label.
            On Error GoTo 0

            ' The form is minimized before the variables are saved to the database.
            Me.WindowState = FormWindowState.Minimized
            SalvaVariabiliInDB()

            ' Pending window messages are processed before both connections close.
            Application.DoEvents()
            ConnessioneDB.Close()
            ConnessioneDB_FILE.Close()
            ' Leaving here keeps the normal path from running into the error handler below.
            Exit Sub

Errore_F_PrimoAvvio:
            ' Stores an empty tab name when the selected tab could not be read.
            ScriviVarString("F_PrimoAvvio_TabSelezionato", "")
            Resume Next


        End If

    End Sub
#End Region


End Class
