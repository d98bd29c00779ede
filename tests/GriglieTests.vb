' The grids of BelneNix clicked with the mouse: the button's messages reach the grid as the message
' loop hands them over (its window procedure: the press, then the release).
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class GriglieTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    <Fact>
    Public Sub BancaCancellataDallaColonnaDiCancellazione()
        Assert.Empty(Messaggi(AddressOf Accedi))
        EseguiMySql("INSERT INTO TabellaBanche (Codice, Banca, Agenzia, Iban, Bic, SIA, Conto, Attiva, Predefinita) VALUES " &
                    "('B1', 'Banca Uno', 'Ag. 1', 'IT60X0542811101000000123456', '', '', '', 1, 0), " &
                    "('B2', 'Banca Due', 'Ag. 2', 'IT60X0542811101000000654321', '', '', '', 1, 0)", m_Nome & "_dati")
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "BancheToolStripMenuItem").PerformClick()
        Application.DoEvents()
        Dim banche = Modulo(Of BelneNix.F_TabellaBanche)()
        Dim griglia = Controllo(Of DataGridView)(banche, "GrigliaBanche")
        Assert.Equal(2, griglia.RowCount)

        ' the delete column (9) of the last bank, no row selected before: the confirmation, answered
        Dim testi = Messaggi(Sub() Clic(griglia, 9, 1))

        Assert.Equal({"Attenzione cancellare la banca selezionata?"}, testi)
        Assert.Equal("B1", EseguiMySql("SELECT GROUP_CONCAT(Codice) FROM TabellaBanche", m_Nome & "_dati"))
        Assert.Equal(1, griglia.RowCount)
        Assert.Equal("", Controllo(Of TextBox)(banche, "IndiceSelezione").Text)
    End Sub

    <Fact>
    Public Sub AgenteCliccatoMostraLeSueProvvigioniPerCategoria()
        Assert.Empty(Messaggi(AddressOf Accedi))
        EseguiMySql("INSERT INTO TabellaAgenti (Codice, Agente, PercentualeProvvigione, TipoProvvigione, Attivo) VALUES " &
                    "('AG1', 'Agente Uno', 5, 'Su fatturato', 1), ('AG2', 'Agente Due', 7, 'Su fatturato', 1); " &
                    "INSERT INTO TabellaGruppiProvvigioniAgenti (CodiceAgente, GruppoProvvigione, PercentualeProvvigione) VALUES " &
                    "('AG1', 'BULLONI', 3), ('AG2', 'VITERIA', 12), ('AG2', 'STAFFE', 6)", m_Nome & "_dati")
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "AgentiToolStripMenuItem").PerformClick()
        Application.DoEvents()
        Dim agenti = Modulo(Of BelneNix.F_TabellaAgenti)()
        Dim griglia = Controllo(Of DataGridView)(agenti, "Griglia")
        Assert.Equal(2, griglia.RowCount)

        ' the first agent clicked, then the second (its name)
        Clic(griglia, 2, 0)
        Clic(griglia, 2, 1)

        Assert.Equal("AG2", Controllo(Of TextBox)(agenti, "Codice").Text)
        Dim categorie = Controllo(Of DataGridView)(agenti, "GrigliaProvvigioniGruppo")
        Assert.Equal({"VITERIA", "STAFFE"}, categorie.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("GruppoProvvigione").FormattedValue)))
    End Sub

    <Fact>
    Public Sub PagaScadenzeClienteSaldaSoloLaScadenzaSpuntata()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim cliente = ScadenzeCliente()
        ' opened and given the customer as F_Commessa does (SaldaPiùScadenze_Click)
        Dim salda = Modulo(Of BelneNix.F_SaldaPiuScadenze)()
        salda.Show()
        ' the amount, then A, B and B again
        Spunta(salda, cliente, "100", 0, 1, 1)
        Assert.Equal("100,00", Controllo(Of Label)(salda, "LabelImportoSelezionato").Text)

        Dim testi = Paga(salda)

        Assert.Equal({"Pagare le scadenze evidenziate?", "Pagamento effettuato!"}, testi)
        Assert.Equal("A", EseguiMySql("SELECT IFNULL(GROUP_CONCAT(Descrizione255), '') FROM TabellaScadenze WHERE Saldata = 1", m_Nome & "_dati"))
        Assert.Equal("B", EseguiMySql("SELECT IFNULL(GROUP_CONCAT(Descrizione255), '') FROM TabellaScadenze WHERE Aperta = 1 AND TotaleImportoPagato = 0", m_Nome & "_dati"))
    End Sub

    <Fact>
    Public Sub PagaScadenzeClienteDalloScadenzarioSaldaLeDueScadenzeSpuntate()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim cliente = ScadenzeCliente()
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Scadenzario").PerformClick()
        Application.DoEvents()
        ' "Saldo Scadenze Multiple" opens it with ShowDialog: there 300, A and B ticked, Salda, then closed
        Dim testi As List(Of String) = Nothing, abilitata As Boolean
        Using aperta As New Timer With {.Interval = 200}
            AddHandler aperta.Tick, Sub()
                                        aperta.Stop()
                                        Dim salda = Modulo(Of BelneNix.F_SaldaPiuScadenze)()
                                        Spunta(salda, cliente, "300", 0, 1)
                                        testi = Paga(salda)
                                        ' Mono takes input only in a window it has not left disabled after the question and the InputBox
                                        abilitata = CBool(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("IsEnabled", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, {salda.Handle}))
                                        salda.Close()
                                    End Sub
            aperta.Start()
            Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_Scadenzario)(), "PagaScadenzeClienteToolStripMenuItem").PerformClick()
        End Using

        Assert.Equal({"Pagare le scadenze evidenziate?", "Pagamento effettuato!"}, testi)
        Assert.True(abilitata)
        Assert.Equal("A,B", EseguiMySql("SELECT IFNULL(GROUP_CONCAT(Descrizione255 ORDER BY Descrizione255), '') FROM TabellaScadenze WHERE Saldata = 1", m_Nome & "_dati"))
    End Sub

    ''' <summary>Rossi Srl, customer, with the open due dates A (100) and B (200); returns its index.</summary>
    Private Function ScadenzeCliente() As Object
        EseguiMySql("INSERT INTO TabellaAnagrafiche (Codice, RagioneSociale, Cliente, Attiva) VALUES ('C001', 'Rossi Srl', 1, 1)", m_Nome & "_dati")
        Dim cliente = EseguiMySql("SELECT Indice FROM TabellaAnagrafiche WHERE Codice = 'C001'", m_Nome & "_dati")
        EseguiMySql("INSERT INTO TabellaScadenze (Data, IndiceAnagrafica, Anagrafica, Descrizione255, Riferimento, CodicePagamento, Pagamento, CodiceBanca, Banca, Avere, ResiduoDaPagare, TotaleImportoPagato, Aperta, Saldata, Insoluta, Visibile, Nascosta, NoteInterneScadenza, EsigibilitaIva, RegistroIva, RiferimentoDocumentoInterno, BancaFornitore, IBANFornitore) VALUES " &
                    "('2025-01-31', " & cliente & ", 'Rossi Srl', 'A', '', '', '', '', '', 100, 100, 0, 1, 0, 0, 1, 0, '', '', '', 'FT 1', '', ''), " &
                    "('2025-02-28', " & cliente & ", 'Rossi Srl', 'B', '', '', '', '', '', 200, 200, 0, 1, 0, 0, 1, 0, '', '', '', 'FT 1', '', '')", m_Nome & "_dati")
        Return cliente
    End Function

    ''' <summary>In Paga scadenze: the customer, "Salda selezionate" clicked (its MouseUp shows the tick column),
    ''' the amount, then a click on the tick column of each row given.</summary>
    Private Shared Sub Spunta(ByVal salda As BelneNix.F_SaldaPiuScadenze, ByVal cliente As Object, ByVal importo As String, ByVal ParamArray righe() As Integer)
        Controllo(Of ComboBox)(salda, "IndiceAnagrafica").Text = CStr(cliente)
        salda.CaricaDatiAnagrafica("Indice")
        Dim radio = Controllo(Of RadioButton)(salda, "SaldaScadenzeSelezionate")
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        wndProc.Invoke(radio, {Message.Create(radio.Handle, &H201, New IntPtr(1), New IntPtr(5 << 16 Or 5))})
        wndProc.Invoke(radio, {Message.Create(radio.Handle, &H202, IntPtr.Zero, New IntPtr(5 << 16 Or 5))})
        Application.DoEvents()
        Controllo(Of TextBox)(salda, "ImportoRicevuto").Text = importo
        For Each riga In righe
            Clic(Controllo(Of DataGridView)(salda, "GrigliaScadenze"), 7, riga)
        Next
    End Sub

    ''' <summary>Salda, with the window manager's part (Xvfb has none: the input focus, from which Mono takes the active
    ''' window, to the box on top, then to Paga scadenze again): the question closed (not No), the date proposed by the
    ''' InputBox taken (OK); returns the messages.</summary>
    Private Shared Function Paga(ByVal salda As Form) As List(Of String)
        Dim display = CType(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11").GetField("DisplayHandle", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), IntPtr)
        Dim testi As New List(Of String)
        Using finestre As New Timer With {.Interval = 200}
            AddHandler finestre.Tick, Sub()
                                          For Each f In Application.OpenForms.Cast(Of Form).ToList()
                                              Dim testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                              If testo IsNot Nothing Then XSetInputFocus(display, f.Handle, 1, IntPtr.Zero) : testi.Add(CStr(testo.GetValue(f))) : f.Close()
                                              If f.Text = "Data saldo" Then f.AcceptButton.PerformClick() : XSetInputFocus(display, salda.Handle, 1, IntPtr.Zero)
                                          Next
                                      End Sub
            finestre.Start()
            Controllo(Of Button)(salda, "SaldaScadenze").PerformClick()
        End Using
        Return testi
    End Function

    <DllImport("libX11")>
    Friend Shared Function XSetInputFocus(ByVal display As IntPtr, ByVal finestra As IntPtr, ByVal ripristino As Integer, ByVal tempo As IntPtr) As Integer
    End Function

End Class
