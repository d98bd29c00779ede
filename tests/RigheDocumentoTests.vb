' The lines of a document typed at the keyboard: each key reaches the focused control as the message
' loop hands it over (pre-processing, then the window's own handling, the character of a key that
' was not taken before), so the grid and the window see what they see under a real keyboard.
Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class RigheDocumentoTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    Private Shared Function ConFocus(ByVal c As Control) As Control
        If c.Focused Then Return c
        For Each figlio As Control In c.Controls
            Dim trovato = ConFocus(figlio)
            If trovato IsNot Nothing Then Return trovato
        Next
        Return Nothing
    End Function

    ''' <summary>One key message to the focused control; False when its pre-processing took it.</summary>
    Private Shared Function Invia(ByVal c As Control, ByVal messaggio As Integer, ByVal valore As Integer) As Boolean
        Dim m As Message = Message.Create(c.Handle, messaggio, New IntPtr(valore), IntPtr.Zero)
        If c.PreProcessControlMessage(m) = PreProcessControlState.MessageProcessed Then Return False
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {m})
        Return True
    End Function

    ''' <summary>A key pressed and released (WM_KEYDOWN, WM_CHAR, WM_KEYUP), then the time to the next key.</summary>
    Private Shared Sub Premi(ByVal finestra As Form, ByVal tasto As Keys, ByVal carattere As Char)
        Dim c = ConFocus(finestra)
        If Invia(c, &H100, tasto) Then Invia(c, &H102, AscW(carattere))
        Invia(ConFocus(finestra), &H101, tasto)
        Threading.Thread.Sleep(30)
        Application.DoEvents()
    End Sub

    Private Shared Sub Digita(ByVal finestra As Form, ByVal testo As String)
        For Each carattere As Char In testo
            Premi(finestra, If(carattere = ","c, Keys.Oemcomma, CType(AscW(Char.ToUpper(carattere)), Keys)), carattere)
        Next
    End Sub

    ''' <summary>Logged in, the main window's logos (loaded on a worker thread) in before the user goes on.</summary>
    Private Sub Entra()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Do While Controllo(Of System.ComponentModel.BackgroundWorker)(Modulo(Of BelneNix.F_PrimoAvvio)(), "BackgroundWorkerCaricaDati").IsBusy
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>A new invoice from the main menu, for the generic customer: its code and Invio.</summary>
    Private Shared Function FatturaAlClienteGenerico() As BelneNix.F_Documenti
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovoDocumento").DropDownItems("FA").PerformClick()
        Application.DoEvents()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim codice = Controllo(Of TextBox)(documento, "CodiceAnagrafica")
        codice.Focus()
        codice.Text = "CLIGEN"
        Premi(documento, Keys.Enter, ChrW(13))
        Return documento
    End Function

    <Fact>
    Public Sub RigheDigitateNellaRigaNuovaConInvio()
        Entra()
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovoDocumento").DropDownItems("FA").PerformClick()
        ' the window opens with the focus on the customer's name
        Application.DoEvents()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        ' a payment whose due date is made again by each recalculation of the totals
        Dim pagamento = Controllo(Of ComboBox)(documento, "Pagamento")
        pagamento.SelectedIndex = pagamento.FindStringExact("Bonifico 30 GG DF")

        ' the description of the grid's new row clicked, the line typed with Invio from cell to cell
        Dim testi = Messaggi(Sub()
                                 righe.Focus()
                                 righe.CurrentCell = righe(1, 0)
                                 Digita(documento, "Consulenza")
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Assert.Equal(New Point(2, 0), righe.CurrentCellAddress)
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Digita(documento, "2")
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Digita(documento, "12,5")
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 ' Sconti, then the VAT code, which takes the default rate
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Assert.Equal(New Point(9, 0), righe.CurrentCellAddress)
                                 ' the next line, from its code
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Digita(documento, "Morsetti")
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Digita(documento, "10")
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Digita(documento, "0,8")
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Premi(documento, Keys.Enter, ChrW(13))
                                 Assert.Equal(New Point(9, 1), righe.CurrentCellAddress)
                             End Sub)
        Assert.Empty(testi)
        Assert.Equal(3, righe.RowCount)
        Assert.Equal({"Consulenza", "2", "12,50", "22"}, {righe(1, 0).FormattedValue, righe(3, 0).FormattedValue, righe(4, 0).FormattedValue, righe(9, 0).FormattedValue})
        Assert.Equal({"Morsetti", "10", "0,80", "22"}, {righe(1, 1).FormattedValue, righe(3, 1).FormattedValue, righe(4, 1).FormattedValue, righe(9, 1).FormattedValue})
        Assert.Equal("40,26 €", Controllo(Of Label)(documento, "TotaleDocumento").Text)
    End Sub

    <Fact>
    Public Sub QuantitaRiscrittaDopoEscNellaSchedaIntervento()
        Entra()
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "SchedaInterventoToolStripMenuItem").PerformClick()
        Dim scheda = Modulo(Of BelneNix.F_SchedaAssistenza)()
        Dim righe = Controllo(Of DataGridView)(scheda, "RigheAssistenza")
        ' a line of 1 x 2,00 with its VAT; then Q.tà typed, Esc, the same cell clicked and typed again
        Assert.Empty(Messaggi(Sub()
                                  Scrivi(righe, 0, 1, "Pezzo")
                                  Scrivi(righe, 0, 3, "1")
                                  Scrivi(righe, 0, 4, "2")
                                  righe.CurrentCell = righe(8, 0)
                                  Clic(righe, 3, 0)
                                  Digita(scheda, "4")
                                  Premi(scheda, Keys.Escape, ChrW(27))
                                  ' the same cell clicked: the grid takes the click when the cell is closed, its editor when open
                                  If righe.EditingControl Is Nothing Then Clic(righe, 3, 0)
                                  Digita(scheda, "1")
                                  Clic(righe, 1, 0)
                              End Sub))
        Assert.Equal({"1", "2,00"}, {righe(3, 0).FormattedValue, righe(9, 0).FormattedValue})
        Assert.Equal("2,44 €", Controllo(Of TextBox)(scheda, "TotaleDocumento").Text)
    End Sub

    <Fact>
    Public Sub InvioDopoUnClicSottoLeRighe()
        Entra()
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovoDocumento").DropDownItems("FA").PerformClick()
        Application.DoEvents()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        ' a click on the empty area under the lines, Invio, then a description typed
        Dim punto As New IntPtr((righe.Height - 10) << 16 Or 100)
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        wndProc.Invoke(righe, {Message.Create(righe.Handle, &H201, New IntPtr(1), punto)})
        wndProc.Invoke(righe, {Message.Create(righe.Handle, &H202, IntPtr.Zero, punto)})
        Application.DoEvents()
        Premi(documento, Keys.Enter, ChrW(13))
        Digita(documento, "Alfa")
        Assert.Equal("Alfa", righe.CurrentCell.EditedFormattedValue)
    End Sub

    <Fact>
    Public Sub RitenutaCliccataSuDueRighe()
        Entra()
        ' the generic customer withholds 20% on the whole taxable, on the lines ticked in Rit.
        Dim dati As String = m_Nome & "_dati"
        EseguiMySql("UPDATE TabellaAnagrafiche SET RitenutaAcconto = 20, PercentualeCalcoloRitenuta = 100 WHERE Codice = 'CLIGEN'", dati)
        GetType(BelneNix.F_Documenti).Assembly.GetType("BelneNix.FunzioniGenerali").GetMethod("CaricaDatasetGenericoDiAppoggio").Invoke(Nothing, {"TabellaAnagrafiche"})
        Dim documento = FatturaAlClienteGenerico()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")

        ' two lines typed, then Rit. clicked on each and the cell left with a click on the first description
        Assert.Empty(Messaggi(Sub()
                                  righe.Focus()
                                  righe.CurrentCell = righe(1, 0)
                                  Digita(documento, "Consulenza")
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Digita(documento, "2")
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Digita(documento, "12,5")
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Digita(documento, "Sopralluogo")
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Digita(documento, "1")
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Digita(documento, "15")
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Premi(documento, Keys.Enter, ChrW(13))
                                  Clic(righe, 11, 0)
                                  Clic(righe, 11, 1)
                                  Clic(righe, 1, 0)
                              End Sub))
        Assert.Equal({True, True}, {righe(11, 0).Value, righe(11, 1).Value})
        Assert.Equal("-8,00", Controllo(Of TextBox)(documento, "TotaleRitenuta").Text)

        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()))
        Dim indice = Controllo(Of TextBox)(documento, "Indice").Text
        Assert.Equal("8|1,1", EseguiMySql("SELECT CONCAT(ABS(TotaleRitenuta), '|', (SELECT GROUP_CONCAT(Ritenuta ORDER BY Indice) FROM TabellaRighe WHERE IndiceDocumento = " & indice & ")) FROM TabellaDocumenti WHERE Indice = " & indice, dati))
    End Sub

    <Fact>
    Public Sub EnasarcoDellAnnoInFatturaNuova()
        Entra()
        ' Enasarco managed, the year's rates in its table: 8,5 % on 50 % of the taxable
        Dim dati As String = m_Nome & "_dati"
        EseguiMySql("UPDATE TabellaConfigurazioni SET AbilitaGestioneEnasarco = 1; INSERT INTO TabellaMassimaliEnasarco (AnnoEnasarco, EnasarcoProposto, PercentualeCalcoloEnasarcoProposto, MassimaleEnasarco) VALUES (" & Today.Year & ", 8.5, 50, 7500)", dati)
        Dim funzioni = GetType(BelneNix.F_Documenti).Assembly.GetType("BelneNix.FunzioniGenerali")
        funzioni.GetMethod("CaricaParametri").Invoke(Nothing, Nothing)
        funzioni.GetMethod("CaricaDatasetGenericoDiAppoggio").Invoke(Nothing, {"TabellaMassimaliEnasarco"})
        Dim documento = FatturaAlClienteGenerico()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")

        ' Enasarco clicked, two lines typed, Ens. clicked on each
        Assert.Empty(Messaggi(Sub()
                                  Dim enasarco = Controllo(Of CheckBox)(documento, "AbilitaEnasarco")
                                  Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
                                  wndProc.Invoke(enasarco, {Message.Create(enasarco.Handle, &H201, New IntPtr(1), New IntPtr(5 << 16 Or 5))})
                                  wndProc.Invoke(enasarco, {Message.Create(enasarco.Handle, &H202, IntPtr.Zero, New IntPtr(5 << 16 Or 5))})
                                  Application.DoEvents()
                                  righe.Focus()
                                  righe.CurrentCell = righe(1, 0)
                                  For Each riga In {"Consulenza", "Sopralluogo"}
                                      Digita(documento, riga)
                                      Premi(documento, Keys.Enter, ChrW(13))
                                      Premi(documento, Keys.Enter, ChrW(13))
                                      Digita(documento, "2")
                                      Premi(documento, Keys.Enter, ChrW(13))
                                      Digita(documento, "10")
                                      For i As Integer = 1 To 4
                                          Premi(documento, Keys.Enter, ChrW(13))
                                      Next
                                  Next
                                  Clic(righe, 12, 0)
                                  Clic(righe, 12, 1)
                                  Clic(righe, 1, 0)
                              End Sub))
        Assert.Equal({"8,5", "50"}, {Controllo(Of TextBox)(documento, "PercentualeEnasarco").Text, Controllo(Of TextBox)(documento, "PercentualeCalcoloEnasarco").Text})

        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()))
        Dim indice = Controllo(Of TextBox)(documento, "Indice").Text
        Assert.Equal("8.5|50|1.7", EseguiMySql("SELECT CONCAT(PercentualeEnasarco, '|', PercentualeCalcoloEnasarco, '|', ABS(TotaleEnasarco)) FROM TabellaDocumenti WHERE Indice = " & indice, dati))
    End Sub

    <Fact>
    Public Sub FrecciaSuSullaRigaSopraLaNuovaPoiDestraEInvio()
        Entra()
        Dim documento = FatturaAlClienteGenerico()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")

        ' three lines typed, the last one moved up with its ↑, then Right and Invio
        Assert.Empty(Messaggi(Sub()
                                  righe.Focus()
                                  righe.CurrentCell = righe(1, 0)
                                  For Each riga In {"Alfa", "Beta", "Gamma"}
                                      Digita(documento, riga)
                                      Premi(documento, Keys.Enter, ChrW(13))
                                      Premi(documento, Keys.Enter, ChrW(13))
                                      Digita(documento, "1")
                                      Premi(documento, Keys.Enter, ChrW(13))
                                      Digita(documento, "10")
                                      For i As Integer = 1 To 4
                                          Premi(documento, Keys.Enter, ChrW(13))
                                      Next
                                  Next
                                  Clic(righe, 21, 2)
                                  Premi(documento, Keys.Right, ChrW(0))
                                  Premi(documento, Keys.Enter, ChrW(13))
                              End Sub))
        Assert.Equal({"Alfa", "Gamma", "Beta"}, {righe(1, 0).Value, righe(1, 1).Value, righe(1, 2).Value})
        Assert.Equal(righe.CurrentCell.RowIndex, righe.CurrentCellAddress.Y)
    End Sub

    <Fact>
    Public Sub RigaDigitataDopoLaFinestraConnessioneWeb()
        Entra()
        Dim documento = FatturaAlClienteGenerico()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        ' the new invoice open when the main window shows its minimised "Connessione WEB" (10 s after login)
        Dim timer = Controllo(Of Timer)(Modulo(Of BelneNix.F_PrimoAvvio)(), "TimerConnessioneDBCloudAttiva")
        timer.Interval = 1
        Do While timer.Enabled
            Application.DoEvents()
        Loop
        ' a click on the description of the new row, then the text typed
        Assert.Empty(Messaggi(Sub()
                                  Clic(righe, 1, 0)
                                  Digita(documento, "Alfa")
                              End Sub))
        Assert.Equal("Alfa", righe.EditingControl.Text)
    End Sub

    <Fact>
    Public Sub F9SullaGrigliaConLaCellaApertaChiedeUnaVolta()
        Entra()
        Dim documento = FatturaAlClienteGenerico()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        ' a line typed up to its Q.tà, open for editing, the focus given back to the grid as after "Ultimi
        ' prezzi" (F12), then F9 (an F-key has no character), its question answered No
        Assert.Equal({"Attenzione, cancellare la riga?"}, Messaggi(Sub()
                                                                     righe.Focus()
                                                                     righe.CurrentCell = righe(1, 0)
                                                                     Digita(documento, "Alfa")
                                                                     Premi(documento, Keys.Enter, ChrW(13))
                                                                     Premi(documento, Keys.Enter, ChrW(13))
                                                                     righe.Focus()
                                                                     Assert.True(righe.Focused And righe.IsCurrentCellInEditMode)
                                                                     Invia(righe, &H100, Keys.F9)
                                                                     Invia(righe, &H101, Keys.F9)
                                                                 End Sub))
    End Sub

End Class
