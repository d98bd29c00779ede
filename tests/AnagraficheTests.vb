' BelneNix contacts, labels, production and agents, driven from the main window as the user does.
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class AnagraficheTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    ''' <summary>Waits (as the user does) until the card's "Aggiornamento database" window has closed
    ''' and its worker has ended; False after 5 s.</summary>
    Private Shared Function FinestraChiusa(ByVal lavoro As System.ComponentModel.BackgroundWorker) As Boolean
        Dim attesa = Stopwatch.StartNew()
        Do While lavoro.IsBusy And attesa.ElapsedMilliseconds < 5000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return Not lavoro.IsBusy
    End Function

    ''' <summary>A global of the program (module DichiarazioniGenerali).</summary>
    Private Shared Sub Globale(ByVal nome As String, ByVal valore As Object)
        GetType(BelneNix.F_PrimoAvvio).Assembly.GetType("BelneNix.DichiarazioniGenerali").GetField(nome).SetValue(Nothing, valore)
    End Sub

    ' a contact card's save hung now and then: its "Aggiornamento database" window, loaded on the
    ' worker thread after the save had ended, cleared the flag that closes it
    <Fact>
    Public Sub SchedeAnagraficheSalvateChiudonoOgnunaLaFinestra()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovaAnagrafica").PerformClick()
        Dim scheda = Modulo(Of BelneNix.F_SchedaAnagrafica)()
        Dim lavoro = Controllo(Of System.ComponentModel.BackgroundWorker)(scheda, "BackgroundWorker1")
        ' every other save on a busy machine: the pool's threads are all taken until the save has
        ' ended, so the worker that shows the window starts after it
        For n As Integer = 1 To 4
            Controllo(Of TextBox)(scheda, "RagioneSociale").Text = "Ditta " & n
            Dim occupata As New Threading.ManualResetEvent(n Mod 2 = 1)
            For i As Integer = 1 To 100
                Threading.ThreadPool.QueueUserWorkItem(Sub(s) occupata.WaitOne())
            Next
            Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(scheda, "Salva").PerformClick()))
            occupata.Set()
            Dim chiusa = FinestraChiusa(lavoro)
            If Not chiusa Then Globale("g_ChiudiFormComunicazioneDatabaseWeb", True) : FinestraChiusa(lavoro)
            Assert.True(chiusa, "salvataggio " & n & ": la finestra resta aperta")
            Controllo(Of ToolStripMenuItem)(scheda, "Nuova").PerformClick()
        Next
        Assert.Equal(4L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaAnagrafiche WHERE RagioneSociale LIKE 'Ditta %'", m_Nome & "_dati")))
    End Sub

    ''' <summary>The labels window, a dialog opened by the caller's Etichette: the first label line
    ''' takes <paramref name="campo"/>, Importa; returns the labels (first line|quantity).</summary>
    Private Shared Function Etichette(ByVal apri As ToolStripItem, ByVal campo As String) As List(Of String)
        Dim righe As New List(Of String)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       Dim finestra = Application.OpenForms.OfType(Of BelneNix.F_StampaEtichetteNEW)().FirstOrDefault()
                                       If finestra Is Nothing OrElse Not finestra.Visible Then Return
                                       ' the first line's field takes hold once Load has filled its list
                                       Controllo(Of ComboBox)(finestra, "TipoColonnaRiga1").Text = campo
                                       If Controllo(Of ComboBox)(finestra, "TipoColonnaRiga1").Text <> campo Then Return
                                       timer.Stop()
                                       Try
                                           Controllo(Of ToolStripMenuItem)(finestra, "ImportaDati").PerformClick()
                                           For Each riga As DataGridViewRow In Controllo(Of DataGridView)(finestra, "GrigliaEtichette").Rows
                                               If Not riga.IsNewRow Then righe.Add(riga.Cells(0).FormattedValue & "|" & riga.Cells(5).FormattedValue)
                                           Next
                                       Finally
                                           finestra.Close()
                                       End Try
                                   End Sub
            timer.Start()
            apri.PerformClick()
        End Using
        Return righe
    End Function

    ' under Mono the first label of every import lost its first line (the grid's editor opened on it)
    <Fact>
    Public Sub TreAnagraficheImportateDannoTreEtichette()
        Assert.Empty(Messaggi(AddressOf Accedi))
        EseguiMySql("INSERT INTO TabellaAnagrafiche (Codice, RagioneSociale, Cliente, Attiva) VALUES ('00001', 'Alfa Srl', 1, 1), ('00002', 'Beta Spa', 1, 1), ('00003', 'Gamma Snc', 1, 1)", m_Nome & "_dati")
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "ElencoAnagrafiche").PerformClick()
        Dim stampate = Etichette(Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_ElencoAnagrafiche)(), "Etichette"), "RagioneSociale")
        Assert.Equal({"Alfa Srl|1", "Beta Spa|1", "Gamma Snc|1"}, stampate)
    End Sub

    <Fact>
    Public Sub ArticoliDelMagazzinoImportatiInEtichette()
        Assert.Empty(Messaggi(AddressOf Accedi))
        EseguiMySql("INSERT INTO TabellaArticoli (Codice, Descrizione, ArticoloAttivo, Tipologia, Magazzino01) VALUES ('A1', 'Vite', 1, 'Articolo', 1), ('A2', 'Dado', 1, 'Articolo', 1)", m_Nome & "_dati")
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "Magazzin").PerformClick()
        Dim stampate = Etichette(Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_Magazzino)(), "Etichette"), "Descrizione")
        Assert.Equal({"Vite|1", "Dado|1"}, stampate)
    End Sub

    <Fact>
    Public Sub RigheIntestatarioEDestinazioneDiUnaFatturaInEtichette()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovaAnagrafica").PerformClick()
        Dim scheda = Modulo(Of BelneNix.F_SchedaAnagrafica)()
        Controllo(Of TextBox)(scheda, "RagioneSociale").Text = "Alfa Srl"
        Controllo(Of ToolStripMenuItem)(scheda, "Salva").PerformClick()
        Assert.True(FinestraChiusa(Controllo(Of System.ComponentModel.BackgroundWorker)(scheda, "BackgroundWorker1")))
        scheda.Close()
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovoDocumento").DropDownItems("FA").PerformClick()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        Assert.Empty(Messaggi(Sub()
                                  ' the customer by its code (Invio), the destination typed in, two lines
                                  Dim codice = Controllo(Of TextBox)(documento, "CodiceAnagrafica")
                                  codice.Text = "00001"
                                  GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(codice, {New KeyPressEventArgs(ChrW(13))})
                                  Controllo(Of ComboBox)(documento, "RagioneSocialeDestinazione").Text = "Cantiere Nord"
                                  righe.Focus()
                                  righe.CurrentCell = righe(0, 0)
                                  Tasto(documento, Keys.F8)
                                  Scrivi(righe, 0, 1, "Viti")
                                  Scrivi(righe, 0, 3, "2")
                                  righe.CurrentCell = righe(9, 0)
                                  Tasto(documento, Keys.F8)
                                  Scrivi(righe, 1, 1, "Dadi")
                                  Scrivi(righe, 1, 3, "3")
                                  righe.CurrentCell = righe(9, 1)
                                  Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()
                              End Sub))
        Assert.Equal({"Viti|2", "Dadi|3"}, Etichette(Controllo(Of ToolStripMenuItem)(documento, "StampaEtichettaRigheDocumento"), "Descrizione"))
        Assert.Equal({"Alfa Srl|1"}, Etichette(Controllo(Of ToolStripMenuItem)(documento, "StampaEtichettaIntestatario"), "RagioneSociale"))
        Assert.Equal({"Cantiere Nord|1"}, Etichette(Controllo(Of ToolStripMenuItem)(documento, "StampaEtichettaDestinazione"), "Destinazione"))
    End Sub

End Class
