' BelneNix's warehouse and counter sale, from the main window as the user drives them.
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Drives the application's warehouse and counter-sale windows through their menus, buttons, grids
''' and raw window messages, then checks the MySQL data and the receipt text the program produces.
''' Each test logs in, seeds the "_dati" or "_file" database, opens windows from the main form and
''' asserts on grids, text boxes and message-box texts. Conferma answers modal dialogs from a 200 ms
''' WinForms timer, so it only works while the action pumps messages. Clic raises protected Control
''' handlers by reflection. Ascolta stands in for the fiscal register as a loopback TCP listener
''' whose task yields everything one client sent.
''' </summary>
<Collection("BelneNix")>
Public Class MagazzinoTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    ''' <summary>Runs the action, confirming each message box (its first button: OK / Sì) and handing each
    ''' other dialog to <paramref name="rispondi"/>; returns the messages' texts.</summary>
    Private Shared Function Conferma(ByVal azione As Action, Optional ByVal rispondi As Action(Of Form) = Nothing) As List(Of String)
        ' Filled from the timer's Tick, which runs on the UI thread, so the list needs no locking
        ' while the action is still running.
        Dim testi As New List(Of String)
        ' A WinForms timer ticks only while messages are pumped, so message boxes and other modal
        ' dialogs are answered from inside the modal loop that the action starts; an action that
        ' never pumps gets no answers.
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' The open forms are copied to a list first because
                                       ' clicking a message-box button closes that form, which
                                       ' would change Application.OpenForms during the loop.
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           ' A private "msgbox_text" field identifies a
                                           ' message-box form by reflection; forms without the
                                           ' field go to the second branch.
                                           Dim testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                           If testo IsNot Nothing Then
                                               testi.Add(CStr(testo.GetValue(f)))
                                               ' The first element of the private "buttons" array
                                               ' is the OK or Sì button, so every message box is
                                               ' accepted.
                                               CType(f.GetType().GetField("buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), Button())(0).PerformClick()
                                           ElseIf f.Modal AndAlso rispondi IsNot Nothing Then
                                               ' Non-message-box modal forms reach the caller's
                                               ' handler on every tick while they stay open, so
                                               ' handlers that must act once keep their own record
                                               ' of the forms they have already handled.
                                               rispondi(f)
                                           End If
                                       Next
                                   End Sub
            ' The timer starts before the action because the action may block in ShowDialog or
            ' MsgBox until a tick answers it.
            timer.Start()
            azione()
        End Using
        Return testi
    End Function

    ''' <summary>A click (or another mouse event) on a control that has no PerformClick.</summary>
    Private Shared Sub Clic(ByVal controllo As Control, Optional ByVal evento As String = "OnClick")
        ' OnClick takes plain EventArgs, but mouse handlers such as OnMouseUp and OnMouseDown need
        ' MouseEventArgs, here a single left click at client point (5,5).
        Dim argomenti As EventArgs = If(evento = "OnClick", EventArgs.Empty, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        ' The On* methods are protected on Control, so they are invoked by reflection with the
        ' chosen arguments.
        GetType(Control).GetMethod(evento, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(controllo, {argomenti})
        ' Processes the messages the handler posted, so its effects are visible before the
        ' caller's next step.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Tests the utility that deletes unused articles: A1 and A2 must go with their pictures, while
    ''' A3, which is used in a document line, must stay together with its picture.
    ''' </summary>
    <Fact>
    Public Sub CancellaSoloArticoliNonUtilizzatiConLeLoroImmagini()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        ' three articles with their pictures; the third is in a document line
        For Each codice In {"A1", "A2", "A3"}
            ' Codes are concatenated straight into the SQL, which is fine here only because they
            ' are fixed literals.
            EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione255, Tipologia, ArticoloAttivo, Magazzino01) VALUES ('" & codice & "', 'Articolo " & codice & "', 'Articolo', 1, 1)", dati)
            ' Each picture is tied to its article through the article's Indice, read across
            ' schemas from the "_dati" database while inserting into "_file".
            EseguiMySql("INSERT INTO TabellaImmagini (Tipo, IndiceAssociato, ImmagineBase64) SELECT 'ImmagineArticolo', Indice, 'AA==' FROM " & dati & ".TabellaArticoli WHERE Codice = '" & codice & "'", m_Nome & "_file")
        Next
        ' This document line makes A3 "used", so it is the one article that must survive the
        ' deletion.
        EseguiMySql("INSERT INTO TabellaRighe (Codice, Descrizione) VALUES ('A3', 'Articolo A3')", dati)

        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(principale, "Magazzin").PerformClick()))
        Dim magazzino = Modulo(Of BelneNix.F_Magazzino)()
        ' The three seeded articles must all appear before the deletion.
        Assert.Equal(3, Controllo(Of DataGridView)(magazzino, "Griglia").RowCount)
        ' Utility › Cancella › Solo articoli non utilizzati: two confirmations, then "CONFERMO" typed
        Dim inizio = Date.Now
        ' Both confirmation message boxes are accepted by Conferma; the handler fills the first
        ' text box of any other modal dialog with "CONFERMO" and presses its default button.
        Dim testi = Conferma(Sub() Controllo(Of ToolStripMenuItem)(magazzino, "SoloArticoliNonUtilizzatiToolStripMenuItem").PerformClick(),
                             Sub(f)
                                 f.Controls.OfType(Of TextBox)().First().Text = "CONFERMO"
                                 f.AcceptButton.PerformClick()
                             End Sub)
        Assert.True((Date.Now - inizio).TotalSeconds < 20)
        ' Only the last message is checked, so the two confirmation texts before it are not
        ' asserted.
        Assert.Equal("Articoli non utilizzati cancellati con successo!", testi.Last())

        ' GROUP_CONCAT returning just "A3" proves both that the unused articles were deleted and
        ' that the used one was kept.
        Assert.Equal("A3", EseguiMySql("SELECT GROUP_CONCAT(Codice) FROM TabellaArticoli", dati))
        Assert.Equal(1L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaImmagini i JOIN " & dati & ".TabellaArticoli a ON a.Indice = i.IndiceAssociato", m_Nome & "_file")))
        Assert.Equal(1L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaImmagini", m_Nome & "_file")))
        ' The grid must reload and show the single remaining article.
        Assert.Equal(1, Controllo(Of DataGridView)(magazzino, "Griglia").RowCount)
    End Sub

    ''' <summary>
    ''' Tests moving 2 pieces of a new article from warehouse 01 to warehouse 02 from its card, then
    ''' reopens the movement sheet and checks both warehouses in the saved movement and in the
    ''' sheet's grid.
    ''' </summary>
    <Fact>
    Public Sub SpostamentoDallaSchedaArticoloTraDueMagazzini()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        ' Tabelle › Magazzini: a second warehouse, 02
        Controllo(Of ToolStripMenuItem)(principale, "MagazziniToolStripMenuItem").PerformClick()
        Dim magazzini = Modulo(Of BelneNix.F_TabellaMagazzini)()
        ' Warehouse 02 is enabled and given a description here, so it can be chosen as the
        ' destination further down.
        Controllo(Of CheckBox)(magazzini, "AttivoMagazzino02").Checked = True
        Controllo(Of TextBox)(magazzini, "DescrizioneMagazzino02").Text = "Negozio"
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(magazzini, "Salva").PerformClick()))
        magazzini.Close()
        ' OnActivated is protected, so the main window's Activated event is raised by reflection,
        ' as when the user returns to it after the warehouse table window closes.
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(principale, {EventArgs.Empty})

        ' a new article, then "Sposta Articolo": 2 from 01 to 02
        Controllo(Of ToolStripMenuItem)(principale, "NuovoArticolo").PerformClick()
        Dim scheda = Modulo(Of BelneNix.F_SchedaArticolo)()
        Controllo(Of TextBox)(scheda, "Codice").Text = "PENNA"
        Controllo(Of TextBox)(scheda, "Descrizione").Text = "Penna blu"
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(scheda, "SalvaArticolo").PerformClick()))
        ' the card is enabled again once the save's "comunicazione" window (shown by its worker) closes
        Dim fine = Date.Now.AddSeconds(10)
        ' Pumps messages for up to 10 seconds while waiting for the card to be enabled again; the
        ' test carries on even if the wait runs out.
        Do Until scheda.Enabled OrElse Date.Now > fine : Application.DoEvents() : Loop
        ' A Label has no PerformClick, so its OnClick is raised through Clic.
        Clic(Controllo(Of Label)(scheda, "LabelSpostaArticolo"))
        Controllo(Of ComboBox)(scheda, "CodiceMagazzinoArrivo").Text = "02"
        Controllo(Of TextBox)(scheda, "QtaDaSpostare").Text = "2"
        ' The only message box expected is accepted; its text, the last one, must report that the
        ' move succeeded.
        Dim testi = Conferma(Sub() Controllo(Of Button)(scheda, "SpostaArticolo").PerformClick())
        Assert.Equal("Spostamento eseguito con successo!", testi.Last())

        ' the sheet reopened as the article's movements open it (the SPA movement double-clicked:
        ' g_IndiceSchedaSpostamentoArticoli set, then the window shown)
        Dim indice = CLng(EseguiMySql("SELECT MAX(Indice) FROM TabellaSpostamentoArticoli", m_Nome & "_dati"))
        GetType(BelneNix.F_PrimoAvvio).Assembly.GetType("BelneNix.DichiarazioniGenerali").GetField("g_IndiceSchedaSpostamentoArticoli").SetValue(Nothing, indice)
        Dim spostamento = Modulo(Of BelneNix.F_SpostamentoArticoli)()
        spostamento.Show()
        ' The stored movement must run from warehouse 01 to 02, shown as "01>02".
        Assert.Equal("01>02", EseguiMySql("SELECT CONCAT(CodiceMagazzinoPartenza, '>', CodiceMagazzinoArrivo) FROM TabellaSpostamentoArticoli WHERE Indice = " & indice, m_Nome & "_dati"))
        Dim righe = Controllo(Of DataGridView)(spostamento, "GrigliaSpostamento")
        Assert.Equal({"PENNA", "01 - ", "02 - Negozio"}, {righe(0, 0).FormattedValue, Left(righe(4, 0).FormattedValue, 5), righe(5, 0).FormattedValue})
    End Sub

    ''' <summary>The register's listener started; the task gives what one connection sent.</summary>
    Private Shared Function Ascolta(ByVal registratore As Net.Sockets.TcpListener) As Threading.Tasks.Task(Of String)
        ' Start binds the listener, so its port has to be read afterwards: a listener built on
        ' port 0 only gets a real free port once started.
        registratore.Start()
        Return Threading.Tasks.Task.Run(Function()
                                            ' Blocks on a pool thread until one client connects;
                                            ' ReadToEnd then returns only after that client closes
                                            ' the connection, so the task ends when the whole
                                            ' transmission is in.
                                            Using cliente = registratore.AcceptTcpClient(), lettore As New StreamReader(cliente.GetStream())
                                                Return lettore.ReadToEnd()
                                            End Using
                                        End Function)
    End Function

    ''' <summary>
    ''' Tests a counter sale from button 1 of page 2, renamed "Bevande", with only the receipt
    ''' printed: the line carries the page name, and the register listener must receive that
    ''' description.
    ''' </summary>
    <Fact>
    Public Sub VenditaDaUnPulsanteDellaPaginaBevandeStampataSulRegistratore()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' the register (Xon/Xoff over TCP) is a listener of the test
        Dim registratore As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        ' Ascolta must run before the SQL below, which reads LocalEndpoint's port only after Start
        ' has bound it.
        Dim ricevuto = Ascolta(registratore)
        ' a notebook on the first button of page 1, a water on the first button of page 2 (n° 36)
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione255, Tipologia, ArticoloAttivo, Magazzino01, UM, CodiceIva, PrezzoVendita1, PrezzoVendita1IvaInclusa) VALUES " &
                    "('QUA', 'Quaderno A4', 'Articolo', 1, 1, 'NR', '22', 1, 1.22), ('ACQ', 'Acqua', 'Articolo', 1, 1, 'NR', '22', 0.5, 0.61);" &
                    "INSERT INTO TabellaPulsantiBanco (NumeroPulsante, Codice) VALUES (1, 'QUA'), (36, 'ACQ');" &
                    "UPDATE TabellaConfigurazioniMF SET MetodoDiComunicazione = 'TCP / IP (Xon / Xoff)', IP = '127.0.0.1', PortaTCPIP = " & CType(registratore.LocalEndpoint, Net.IPEndPoint).Port, m_Nome & "_dati")

        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(principale, "VenditaAlBanco").PerformClick()))
        Dim banco = Modulo(Of BelneNix.F_Banco)()
        Controllo(Of CheckBox)(banco, "InserisciNomePaginaInDescrizione").Checked = True
        Controllo(Of RadioButton)(banco, "SoloScontrino").Checked = True
        ' page 2 renamed "Bevande", then chosen
        Assert.Empty(Conferma(Sub() Clic(Controllo(Of PictureBox)(banco, "RinominaPagina2")),
                              Sub(f)
                                  ' The rename dialog's text box is named "Password" but receives
                                  ' the new page name.
                                  Controllo(Of TextBox)(f, "Password").Text = "Bevande"
                                  Controllo(Of Button)(f, "OK").PerformClick()
                              End Sub))
        Dim pagina2 = Controllo(Of RadioButton)(banco, "Pagina2")
        Assert.Equal("Bevande", pagina2.Text)
        ' PerformClick checks the radio button, and the MouseUp raised next runs whatever the page
        ' switch handles on mouse release.
        pagina2.PerformClick()
        Clic(pagina2, "OnMouseUp")
        ' On page 2, button Articolo1 is the global button 36 seeded with ACQ, so this adds the
        ' water rather than the notebook.
        Assert.Empty(Messaggi(Sub() Controllo(Of Button)(banco, "Articolo1").PerformClick()))
        Dim righe = Controllo(Of DataGridView)(banco, "RigheScontrino")
        Assert.Equal({"ACQ", "Bevande - Acqua"}, {righe(0, 0).FormattedValue, righe(1, 0).FormattedValue})

        ' SubTotale, CASSA: the receipt page with its line, "Stampa scontrino"
        Dim premuti As New HashSet(Of Form)
        Dim righePagina As Integer = -1
        Assert.Empty(Conferma(Sub() Controllo(Of Button)(banco, "SubTotale").PerformClick(),
                              Sub(f)
                                  If TypeOf f Is BelneNix.F_Banco_MF Then
                                      ' Each receipt-window instance is handled on its first tick
                                      ' only.
                                      If Not premuti.Add(f) Then Return
                                      If Controllo(Of TabPage)(f, "PageStampaScontrino").Visible Then
                                          righePagina = Controllo(Of DataGridView)(f, "Griglia").RowCount
                                          ' BeginInvoke lets this tick finish before the print
                                          ' button's handler runs, so further ticks can still
                                          ' answer any dialog that the print opens.
                                          f.BeginInvoke(Sub() Controllo(Of Button)(f, "StampaScontrino").PerformClick())
                                      Else
                                          f.Close() ' a hidden page cannot be pressed
                                      End If
                                  ElseIf premuti.Add(f) Then
                                      Controllo(Of TextBox)(f, "Importo").Text = "1"
                                      f.BeginInvoke(Sub() Controllo(Of Button)(f, "Cassa").PerformClick())
                                  ElseIf Not Application.OpenForms.OfType(Of BelneNix.F_Banco_MF)().Any(Function(m) m.Modal) Then
                                      f.Close() ' no receipt printed
                                  End If
                              End Sub))
        ' Exactly one line must be on the receipt page.
        Assert.Equal(1, righePagina)
        ' Waits up to 5 seconds for the register connection to be closed after the transmission.
        Assert.True(ricevuto.Wait(5000))
        ' The register text must begin with the quoted description followed by quantity 1 and "*".
        Assert.StartsWith("""Bevande - Acqua""1*", ricevuto.Result)
        registratore.Stop()
    End Sub

    ''' <summary>
    ''' Tests a "receipt plus document" sale of two articles: after CASSA and the receipt print, the
    ''' counter must be cleared and one "BA" document saved with both articles' movements.
    ''' </summary>
    <Fact>
    Public Sub VenditaScontrinoPiuDocumentoChiusaAlRitornoDelSubTotale()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        Dim registratore As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Dim ricevuto = Ascolta(registratore)
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione255, Tipologia, ArticoloAttivo, Magazzino01, UM, CodiceIva, PrezzoVendita1, PrezzoVendita1IvaInclusa) VALUES " &
                    "('PENNA', 'Penna blu', 'Articolo', 1, 1, 'NR', '22', 1, 1.22), ('QUAD', 'Quaderno A4', 'Articolo', 1, 1, 'NR', '22', 2, 2.44);" &
                    "INSERT INTO TabellaPulsantiBanco (NumeroPulsante, Codice) VALUES (1, 'PENNA'), (2, 'QUAD');" &
                    "UPDATE TabellaConfigurazioniMF SET MetodoDiComunicazione = 'TCP / IP (Xon / Xoff)', IP = '127.0.0.1', PortaTCPIP = " & CType(registratore.LocalEndpoint, Net.IPEndPoint).Port, dati)

        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "VenditaAlBanco").PerformClick()))
        Dim banco = Modulo(Of BelneNix.F_Banco)()
        Dim modo = Controllo(Of RadioButton)(banco, "ScontrinoPiuDocumento")
        modo.PerformClick()
        Clic(modo, "OnMouseUp")
        Assert.Empty(Messaggi(Sub()
                                  Controllo(Of Button)(banco, "Articolo1").PerformClick()
                                  Controllo(Of Button)(banco, "Articolo2").PerformClick()
                              End Sub))
        Dim righe = Controllo(Of DataGridView)(banco, "RigheScontrino")
        ' One receipt line for each of the two buttons pressed.
        Assert.Equal(2, righe.RowCount)

        ' SubTotale: 10 received, CASSA, "Stampa scontrino"; the sale is closed as soon as the sub-total is gone
        Dim premuti As New HashSet(Of Form)
        Assert.Empty(Conferma(Sub() Controllo(Of Button)(banco, "SubTotale").PerformClick(),
                              Sub(f)
                                  If Not premuti.Add(f) Then Return
                                  If TypeOf f Is BelneNix.F_Banco_MF Then
                                      f.BeginInvoke(Sub() Controllo(Of Button)(f, "StampaScontrino").PerformClick())
                                  Else
                                      Controllo(Of TextBox)(f, "Importo").Text = "10"
                                      f.BeginInvoke(Sub() Controllo(Of Button)(f, "Cassa").PerformClick())
                                  End If
                              End Sub))
        ' An empty receipt grid shows that the sale was closed as soon as the sub-total window was
        ' gone.
        Assert.Equal(0, righe.RowCount)
        ' Exactly one document, of type "BA", must exist.
        Assert.Equal("BA", EseguiMySql("SELECT GROUP_CONCAT(CodiceDocumento) FROM TabellaDocumenti", dati))
        ' The join proves that both articles' movements point at that document; ORDER BY makes the
        ' concatenation deterministic.
        Assert.Equal("PENNA,QUAD", EseguiMySql("SELECT GROUP_CONCAT(m.Codice ORDER BY m.Codice) FROM TabellaMovimentiArticoli m JOIN TabellaDocumenti d ON d.Indice = m.IndiceDocumento", dati))
        Assert.True(ricevuto.Wait(5000))
        ' Only containment is checked here, unlike the prefix check in the previous test.
        Assert.Contains("""Quaderno A4""", ricevuto.Result)
        registratore.Stop()
    End Sub

    ''' <summary>
    ''' Tests saving an article card twice from the list opened by a counter button in configuration
    ''' mode: each save asks once, and the second description is the one stored.
    ''' </summary>
    <Fact>
    Public Sub SchedaApertaDallElencoDiConfiguraPulsantiSalvataDueVolte()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione, Tipologia, ArticoloAttivo, Magazzino01) VALUES ('ART1', 'Vite', 'Articolo', 1, 1)", dati)
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "VenditaAlBanco").PerformClick()))
        Dim banco = Modulo(Of BelneNix.F_Banco)()
        Dim configura = Controllo(Of CheckBox)(banco, "AbilitaConfigurazionePulsante")
        ' A CheckBox toggled through OnClick, then MouseUp, as a real click would deliver.
        Clic(configura) : Clic(configura, "OnMouseUp")
        ' Articolo1 opens the article list with ShowDialog: there Invio on ART1 opens its card, saved (Sì) as "Vite A",
        ' then as "Vite B", each time once the save's "Aggiornamento database" window has gone
        Dim display = CType(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("DisplayHandle", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), IntPtr)
        Dim testi As New List(Of String)
        Using aperta As New Timer With {.Interval = 200}
            AddHandler aperta.Tick, Sub()
                                        ' Stopped at once so the whole sequence runs a single
                                        ' time, even though it pumps messages for a long while.
                                        aperta.Stop()
                                        Dim elenco = Modulo(Of BelneNix.F_Magazzino)()
                                        Dim griglia = Controllo(Of DataGridView)(elenco, "Griglia")
                                        SessioneBelneNix.Clic(griglia, 1, 0)
                                        ' 0x100 is WM_KEYDOWN; wParam carries the Enter key and
                                        ' lParam 1 is a repeat count of one, which opens the
                                        ' selected article's card.
                                        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(griglia, {Message.Create(griglia.Handle, &H100, New IntPtr(Keys.Enter), New IntPtr(1))})
                                        Dim scheda = Modulo(Of BelneNix.F_SchedaArticolo)()
                                        Dim salvataggio = Controllo(Of System.ComponentModel.BackgroundWorker)(scheda, "BackgroundWorker1")
                                        For Each descrizione In {"Vite A", "Vite B"}
                                            Controllo(Of TextBox)(scheda, "Descrizione").Text = descrizione
                                            ' the window manager's part: the list (the open modal window) active again after the question
                                            testi.AddRange(Conferma(Sub()
                                                                        Controllo(Of ToolStripMenuItem)(scheda, "SalvaArticolo").PerformClick()
                                                                        Dim limite = Date.Now.AddSeconds(5)
                                                                        ' Pumps messages for up to 5 seconds while the
                                                                        ' save's BackgroundWorker is busy, so the second
                                                                        ' save starts only after the first has finished.
                                                                        Do While salvataggio.IsBusy AndAlso Date.Now < limite
                                                                            Application.DoEvents()
                                                                        Loop
                                                                    End Sub, Sub(f) GriglieTests.XSetInputFocus(display, f.Handle, 1, IntPtr.Zero)))
                                        Next
                                        elenco.Close()
                                    End Sub
            aperta.Start()
            Controllo(Of Button)(banco, "Articolo1").PerformClick()
        End Using
        ' One identical save question for each of the two saves, and no other message.
        Assert.Equal({"Attenzione salvare le modifiche apportate all'articolo selezionato?", "Attenzione salvare le modifiche apportate all'articolo selezionato?"}, testi)
        ' A single article row exists, so the value read is ART1's last saved description.
        Assert.Equal("Vite B", EseguiMySql("SELECT Descrizione FROM TabellaArticoli", dati))
    End Sub

    ''' <summary>
    ''' Tests the lot search: the lot is found by number, then deleted from its row's delete button;
    ''' the seeded Indice values differ from the article's, so lot and article indices cannot be
    ''' mixed up.
    ''' </summary>
    <Fact>
    Public Sub LottoTrovatoECancellatoDallaRicercaLotti()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        ' two lots of one article; their Indice (5, 6) is not the article's (1)
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione255, Tipologia, ArticoloAttivo, Magazzino01) VALUES ('LATTE', 'Latte', 'Articolo', 1, 1);" &
                    "INSERT INTO TabellaLotti (Indice, NumeroLotto, Attivo, CodiceArticoloAssociato) VALUES (5, 'L1', 1, 'LATTE'), (6, 'L2', 1, 'LATTE')", dati)
        ' a document type manages lots (Tabella Documenti), so Magazzino › Strumenti › Ricerca Lotti opens the lots
        GetType(BelneNix.F_PrimoAvvio).Assembly.GetType("BelneNix.DichiarazioniGenerali").GetField("g_NessunDocumentoConGestioneLotti").SetValue(Nothing, False)
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "RicercaLotti").PerformClick()
        Dim lotti = Modulo(Of BelneNix.F_TabellaLotti)()
        Controllo(Of TextBox)(lotti, "NumeroLottoRic").Text = "L2"
        Controllo(Of Button)(lotti, "CercaLotto").PerformClick()
        ' a click on the delete button of the lot's row (mouse down, the row selected, click), confirmed
        Dim griglia = Controllo(Of DataGridView)(lotti, "Griglia")
        ' The search for "L2" must leave one matching row.
        Assert.Equal(1, griglia.RowCount)
        Assert.Equal("Attenzione cancellare il lotto selezionato?", Conferma(Sub()
                                                                              Clic(griglia, "OnMouseDown")
                                                                              ' Column 6 of the single row is the delete column;
                                                                              ' it becomes the current cell between mouse down and
                                                                              ' click, in the same order as a real click.
                                                                              griglia.CurrentCell = griglia(6, 0)
                                                                              Clic(griglia)
                                                                          End Sub).Single())
        ' Only L1 must remain after L2 is deleted.
        Assert.Equal("L1", EseguiMySql("SELECT GROUP_CONCAT(NumeroLotto) FROM TabellaLotti", dati))
    End Sub

    ''' <summary>
    ''' Tests that arrowing right across the warehouse grid's delete column asks nothing and deletes
    ''' nothing, while the current row stays on A2.
    ''' </summary>
    <Fact>
    Public Sub DestraOltreLaColonnaDiCancellazioneNonChiedeNulla()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione255, Tipologia, ArticoloAttivo, Magazzino01) VALUES ('A1', 'Articolo A1', 'Articolo', 1, 1), ('A2', 'Articolo A2', 'Articolo', 1, 1)", dati)
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Magazzin").PerformClick()))
        Dim magazzino = Modulo(Of BelneNix.F_Magazzino)()
        Dim griglia = Controllo(Of DataGridView)(magazzino, "Griglia")
        ' A2 clicked in O.F. (12), then the right arrow (WM_KEYDOWN to the grid) three times: the check box,
        ' the delete column (14), the hidden last column
        SessioneBelneNix.Clic(griglia, 12, 1)
        Dim testi = Messaggi(Sub()
                                 For i = 1 To 3
                                     ' WM_KEYDOWN with the Right key sent straight to the grid's
                                     ' WndProc; DoEvents after each press lets any message box or
                                     ' row change happen before the next one.
                                     GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(griglia, {Message.Create(griglia.Handle, &H100, New IntPtr(Keys.Right), New IntPtr(1))})
                                     Application.DoEvents()
                                 Next
                             End Sub)
        Assert.Empty(testi)
        ' Both articles still exist after the three presses.
        Assert.Equal("A1,A2", EseguiMySql("SELECT GROUP_CONCAT(Codice ORDER BY Codice) FROM TabellaArticoli", dati))
        ' The card's Indice box must show row 1's column 0, so the selected article is still A2.
        Assert.Equal(CStr(griglia(0, 1).FormattedValue), Controllo(Of TextBox)(magazzino, "Indice").Text)
        ' After three presses the current cell is column 14, the delete column, since the hidden
        ' last column does not take the current cell.
        Assert.Equal(New System.Drawing.Point(14, 1), griglia.CurrentCellAddress)
    End Sub

    ''' <summary>
    ''' The same check on the card's supplier grid: arrowing past its delete column must delete
    ''' neither supplier, and the current row stays on FOR1.
    ''' </summary>
    <Fact>
    Public Sub DestraOltreLaColonnaDiCancellazioneNonCancellaIlFornitore()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione255, Tipologia, ArticoloAttivo, Magazzino01) VALUES ('ART1', 'Articolo ART1', 'Articolo', 1, 1)", dati)
        ' UNION ALL gives the one article two supplier rows, FOR1 and FOR2.
        EseguiMySql("INSERT INTO TabellaFornitoriArticoli (IndiceArticoloAssociatoOK, CodiceArticoloAssociato, CodiceFornitore, Fornitore, PrezzoFornitore) SELECT Indice, Codice, 'FOR1', 'Fornitore 1', 5 FROM TabellaArticoli UNION ALL SELECT Indice, Codice, 'FOR2', 'Fornitore 2', 6 FROM TabellaArticoli", dati)
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Magazzin").PerformClick()))
        ' ART1 clicked in the warehouse list, then Invio opens its card
        Dim elenco = Controllo(Of DataGridView)(Modulo(Of BelneNix.F_Magazzino)(), "Griglia")
        SessioneBelneNix.Clic(elenco, 1, 0)
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' WM_KEYDOWN Enter on the selected ART1 row opens its card, without any message box.
        Assert.Empty(Messaggi(Sub() wndProc.Invoke(elenco, {Message.Create(elenco.Handle, &H100, New IntPtr(Keys.Enter), New IntPtr(1))})))
        Dim scheda = Modulo(Of BelneNix.F_SchedaArticolo)()
        Dim griglia = Controllo(Of DataGridView)(scheda, "GrigliaFornitori")
        ' FOR1 clicked, then the right arrow five times: Cod. Art., Imponibile, Sconti, the delete column (10), past it
        SessioneBelneNix.Clic(griglia, 4, 0)
        Dim testi = Messaggi(Sub()
                                 For i = 1 To 5
                                     wndProc.Invoke(griglia, {Message.Create(griglia.Handle, &H100, New IntPtr(Keys.Right), New IntPtr(1))})
                                     Application.DoEvents()
                                 Next
                             End Sub)
        Assert.Empty(testi)
        Assert.Equal("FOR1,FOR2", EseguiMySql("SELECT GROUP_CONCAT(CodiceFornitore ORDER BY CodiceFornitore) FROM TabellaFornitoriArticoli", dati))
        Assert.Equal(CStr(griglia(0, 0).FormattedValue), Controllo(Of TextBox)(scheda, "IndiceFornitori").Text)
        ' Five presses end on column 10, the delete column, with row 0 still current.
        Assert.Equal(New System.Drawing.Point(10, 0), griglia.CurrentCellAddress)
    End Sub

    ''' <summary>
    ''' Tests that a double click on the already current row of the warehouse grid opens that
    ''' article's card.
    ''' </summary>
    <Fact>
    Public Sub DoppioClicSullaRigaCorrenteApreLaScheda()
        Assert.Empty(Messaggi(AddressOf Accedi))
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione255, Tipologia, ArticoloAttivo, Magazzino01) VALUES ('ART1', 'Articolo ART1', 'Articolo', 1, 1), ('ART2', 'Articolo ART2', 'Articolo', 1, 1)", m_Nome & "_dati")
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Magazzin").PerformClick()))
        Dim griglia = Controllo(Of DataGridView)(Modulo(Of BelneNix.F_Magazzino)(), "Griglia")
        ' ART2 clicked (it becomes the current cell), then double-clicked: the second press goes to the window
        ' under the pointer, as X sends it (the grid, or a cell editor opened over it)
        SessioneBelneNix.Clic(griglia, 1, 1)
        ' The second click repeats the first, so the row is already current when the double click
        ' arrives.
        SessioneBelneNix.Clic(griglia, 1, 1)
        ' The double click is aimed at the middle of cell (1,1), in the grid's client coordinates.
        Dim cella = griglia.GetCellDisplayRectangle(1, 1, False)
        Dim punto As New System.Drawing.Point(cella.X + cella.Width \ 2, cella.Y + cella.Height \ 2)
        Dim sotto As Control = griglia
        ' Walks down to the innermost child control under the point, such as a cell editor opened
        ' by the clicks, converting the point into each child's coordinates through screen space;
        ' for example, grid point (60,30) over a child placed at (40,20) becomes (20,10).
        Do While sotto.GetChildAtPoint(punto) IsNot Nothing
            Dim figlio = sotto.GetChildAtPoint(punto)
            punto = figlio.PointToClient(sotto.PointToScreen(punto))
            sotto = figlio
        Loop
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Empty(Messaggi(Sub()
                                  ' 0x203 is WM_LBUTTONDBLCLK with wParam 1 (left button down);
                                  ' lParam packs Y in the high word and X in the low word, so
                                  ' point (75,11) gives 11*65536+75 = 720971. A WM_LBUTTONUP
                                  ' (0x202) follows with no buttons held.
                                  wndProc.Invoke(sotto, {Message.Create(sotto.Handle, &H203, New IntPtr(1), New IntPtr(punto.Y << 16 Or punto.X))})
                                  wndProc.Invoke(sotto, {Message.Create(sotto.Handle, &H202, IntPtr.Zero, New IntPtr(punto.Y << 16 Or punto.X))})
                                  Application.DoEvents()
                              End Sub))
        Dim scheda = Modulo(Of BelneNix.F_SchedaArticolo)()
        Assert.True(scheda.Visible)
        ' The card must show ART2, the double-clicked row, not the first article.
        Assert.Equal("ART2", Controllo(Of TextBox)(scheda, "Codice").Text)
    End Sub

End Class
