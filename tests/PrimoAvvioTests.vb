' BelneNix's main window for the users of an archive: the sections each user's rights give, and the
' sections, their layout and the chosen tab kept when the session ends. "Termina sessione" ends the
' program (End): that session runs in a process of its own (Mono's C# shell runs SessioneDaTerminare
' of this assembly in an application domain of the install folder, as the test runner does, with the
' same %APPDATA%), then the next start is checked here.
Imports System.Diagnostics
Imports System.Reflection
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class PrimoAvvioTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    Private Shared Sub CambiaDatabaseUtente()
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Disconnetti").PerformClick()
    End Sub

    ''' <summary>Accedi in the start form (it proposes the database), the user, Entra.</summary>
    Private Shared Sub Entra(ByVal utente As String)
        Controllo(Of Button)(Modulo(Of BelneNix.F_SelezioneDatabase)(), "Accedi").PerformClick()
        Dim login = Modulo(Of BelneNix.F_SelezioneUtente)()
        Controllo(Of ComboBox)(login, "Utente").Text = utente
        Controllo(Of Button)(login, "CommandAccedi").PerformClick()
    End Sub

    Private Shared Function Sezioni() As TabControl
        Return Controllo(Of TabControl)(Modulo(Of BelneNix.F_PrimoAvvio)(), "PanelInfo")
    End Function

    Private Shared Function NomiSezioni() As String()
        Return Sezioni().TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()
    End Function

    Private Shared Sub Evento(ByVal c As Control, ByVal nome As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>The session of the other process: the program started again as the user starts it
    ''' (the start form proposes the last database with its server, the login the last user), then
    ''' Opzioni › Personalizza Sezioni (Lavagna hidden, Memo moved up) the first time, a tab chosen,
    ''' and Termina sessione from the menu or from the window's X, its question answered Yes (the
    ''' tab and the way are the domain's data "Scheda" and "DaX").</summary>
    Public Shared Sub SessioneDaTerminare()
        Dim scheda = CStr(AppDomain.CurrentDomain.GetData("Scheda"))
        Dim daX = CBool(AppDomain.CurrentDomain.GetData("DaX"))
        Dim selezione = Modulo(Of BelneNix.F_SelezioneDatabase)()
        selezione.Show()
        Controllo(Of Button)(selezione, "Accedi").PerformClick()
        Controllo(Of Button)(Modulo(Of BelneNix.F_SelezioneUtente)(), "CommandAccedi").PerformClick()
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                           If TypeOf f Is BelneNix.F_SezioniAvvio Then
                                               Dim griglia = Controllo(Of DataGridView)(f, "GrigliaSezioni")
                                               griglia.CurrentCell = griglia(4, 6)
                                               Evento(griglia, "OnClick", EventArgs.Empty)
                                               griglia.CurrentCell = griglia(1, 4)
                                               Evento(griglia, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                                               f.Close()
                                           ElseIf f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing Then
                                               f.DialogResult = DialogResult.Yes
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            If daX = False Then Controllo(Of ToolStripMenuItem)(principale, "PersonalizzaSezioni").PerformClick()
            Sezioni().SelectedTab = Sezioni().TabPages(scheda)
            If daX Then
                principale.Close()
                Application.DoEvents()
            Else
                Controllo(Of ToolStripMenuItem)(principale, "TerminaSessioneToolStripMenuItem").PerformClick()
            End If
        End Using
        Throw New InvalidOperationException("La sessione non è terminata")
    End Sub

    Private Shared Sub TerminaInUnAltroProcesso(ByVal scheda As String, ByVal daX As Boolean)
        Dim codice As String = "var d = AppDomain.CreateDomain(""BelneNix"", null, new AppDomainSetup { ApplicationBase = """ & CartellaInstallazione & """ });" &
            " d.SetData(""Scheda"", """ & scheda & """); d.SetData(""DaX"", " & LCase(daX) & "); d.DoCallBack(Tests.PrimoAvvioTests.SessioneDaTerminare);"
        Dim psi As New ProcessStartInfo("csharp", "-r:""" & GetType(PrimoAvvioTests).Assembly.Location & """ -e """ & codice.Replace("""", "\""") & """")
        psi.UseShellExecute = False
        psi.WorkingDirectory = CartellaInstallazione
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        Using p As Process = Process.Start(psi)
            Dim uscita = p.StandardOutput.ReadToEndAsync()
            Dim errori = p.StandardError.ReadToEndAsync()
            If Not p.WaitForExit(90000) Then p.Kill()
            p.WaitForExit()
            Assert.True(p.ExitCode = 0, uscita.Result & errori.Result)
        End Using
    End Sub

    <Fact>
    Public Sub OgniUtenteVedeLeSueSezioniETerminaSessioneLeConserva()
        Assert.Empty(Messaggi(AddressOf Accedi))
        EseguiMySql("INSERT INTO TabellaUtenti (NomeUtente, Attivo, PermessiDocumenti, PermessiDocumentiRicercaAvanzata, PermessiScadenzario) VALUES ('mario', 1, 1, 1, 1);" &
                    "INSERT INTO TabellaUtenti (NomeUtente, Attivo, PermessiMagazzino) VALUES ('luigi', 1, 1);", m_Nome & "_dati")

        CambiaDatabaseUtente()
        Entra("mario")
        Assert.Equal({"TabPageDashboard", "TabPageDocumenti", "TabPageScadenze", "TabPageMemo", "TabPageAutomezzi", "TabPageLavagna"}, NomiSezioni())
        CambiaDatabaseUtente()
        Entra("luigi")
        Assert.Equal({"TabPageSottoscorta", "TabPageMemo", "TabPageAutomezzi", "TabPageLavagna"}, NomiSezioni())

        ' luigi's next sessions, ended from the menu and from the window's X; each next start has
        ' the layout and the tab he left
        CambiaDatabaseUtente()
        TerminaInUnAltroProcesso("TabPageSottoscorta", False)
        Entra("luigi")
        Assert.Equal({"TabPageMemo", "TabPageSottoscorta", "TabPageAutomezzi"}, NomiSezioni())
        Assert.Equal("TabPageSottoscorta", Sezioni().SelectedTab.Name)

        CambiaDatabaseUtente()
        TerminaInUnAltroProcesso("TabPageAutomezzi", True)
        Entra("luigi")
        Assert.Equal("TabPageAutomezzi", Sezioni().SelectedTab.Name)
    End Sub

    ''' <summary>Opzioni › Personalizza Sezioni: Documenti's "Visib." box clicked three times (the second and the
    ''' third time it is the current cell) is unticked; closed, the section is kept hidden (Mono opened
    ''' the box's editor, whose Boolean ended over the 1/0 of the code).</summary>
    <Fact>
    Public Sub SezioneToltaConIClicRestaNascosta()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim f = Application.OpenForms.OfType(Of BelneNix.F_SezioniAvvio)().FirstOrDefault()
                                       If f Is Nothing Then Exit Sub
                                       timer.Stop()
                                       Dim griglia = Controllo(Of DataGridView)(f, "GrigliaSezioni")
                                       ' on the box's left part: Mono's vertical scroll bar covers the rest of the column
                                       Dim cella = griglia.GetCellDisplayRectangle(4, 1, False)
                                       Dim punto As New IntPtr((cella.Y + cella.Height \ 2) << 16 Or (cella.X + 10))
                                       Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       For Each messaggio In {&H201, &H202, &H201, &H202, &H201, &H202}
                                           wndProc.Invoke(griglia, {Message.Create(griglia.Handle, messaggio, New IntPtr(If(messaggio = &H201, 1, 0)), punto)})
                                           Application.DoEvents()
                                       Next
                                       f.Close()
                                   End Sub
            timer.Start()
            Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "PersonalizzaSezioni").PerformClick()
        End Using
        CambiaDatabaseUtente()
        Assert.Equal("no", EseguiMySql("SELECT ValoreString FROM TabellaVariabili WHERE NomeVariabile = 'F_PrimoAvvio_VisualizzaSezione1'", m_Nome & "_dati"))
    End Sub

End Class
