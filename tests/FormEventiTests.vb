' The events of BelneNix's screens that had no handler, used from the main menu as the user
' uses them: inventories browsed, a date double-clicked, keys in the lines of the multiple creation,
' the VAT settlement; the list of Scheda Commessa's descriptions browsed with a key.
Imports System.Reflection
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class FormEventiTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    ''' <summary>An event of a control raised as the user raises it (OnDoubleClick, OnLostFocus, OnKeyPress...).</summary>
    Private Shared Sub Evento(ByVal c As Control, ByVal nome As String, ByVal e As EventArgs)
        GetType(Control).GetMethod("On" & nome, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
        Application.DoEvents()
    End Sub

    ''' <summary>The action, with the calendar it opens accepted on the day it proposes.</summary>
    Private Shared Sub ConCalendario(ByVal azione As Action)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       Dim calendario = Application.OpenForms.OfType(Of BelneNix.F_Calendario)().FirstOrDefault()
                                       If calendario IsNot Nothing Then Controllo(Of Button)(calendario, "Accetta").PerformClick()
                                   End Sub
            timer.Start()
            azione()
        End Using
    End Sub

    <Fact>
    Public Sub InventariScorsiEDataDiRiferimento()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        For numero As Integer = 1 To 2
            EseguiMySql("INSERT INTO TabellaInventario (CodiceInventario, TipoInventario, NumeroInventario, DataInventario, DataRiferimentoInventario, Annotazioni, TipoCalcolo, CodiceMagazzino) " &
                        "VALUES ('INV', 'Inventario', " & numero & ", CURDATE(), '2024-12-31', 'Conta " & numero & "', 'DaListino', '01')", dati)
        Next
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovoInventario").PerformClick()
        Dim inventario = Modulo(Of BelneNix.F_Inventario)()
        Dim numeroInventario = Controllo(Of TextBox)(inventario, "NumeroInventario")
        Dim salva = Controllo(Of ToolStripMenuItem)(inventario, "SalvaInventario")
        Assert.Equal("3", numeroInventario.Text)

        ' browsed back: each inventory is loaded by its Indice, which turns "Crea" into "Salva"
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(inventario, "Indietro").PerformClick()))
        Assert.Equal("2", numeroInventario.Text)
        Assert.Equal("Conta 2", Controllo(Of TextBox)(inventario, "Annotazioni").Text)
        Assert.Equal("Salva", salva.Text)
        Assert.True(Controllo(Of ToolStripMenuItem)(inventario, "CancellaInventario").Enabled)
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(inventario, "Indietro").PerformClick()))
        Assert.Equal("Conta 1", Controllo(Of TextBox)(inventario, "Annotazioni").Text)
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(inventario, "Avanti").PerformClick()))
        Assert.Equal("Conta 2", Controllo(Of TextBox)(inventario, "Annotazioni").Text)
        ' Nuovo: no inventory loaded, the command creates one and there is nothing to delete
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(inventario, "NuovoInventario").PerformClick()))
        Assert.Equal("3", numeroInventario.Text)
        Assert.Equal("Crea", salva.Text)
        Assert.False(Controllo(Of ToolStripMenuItem)(inventario, "CancellaInventario").Enabled)

        ' the reference date double-clicked takes the calendar's day (today)
        Dim riferimento = Controllo(Of TextBox)(inventario, "DataRiferimentoInventario")
        Assert.Equal("", riferimento.Text)
        ConCalendario(Sub() Evento(riferimento, "DoubleClick", EventArgs.Empty))
        Assert.Equal(Now.ToString("dd/MM/yyyy"), riferimento.Text)
    End Sub

    <Fact>
    Public Sub RigheDellaCreazioneMultiplaELiquidazioneIva()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()
        Controllo(Of ToolStripMenuItem)(principale, "CreazioneMultiplaDocumenti").PerformClick()
        Dim creazione = Modulo(Of BelneNix.F_CreazioneMultiplaDocumenti)()
        Dim righe = Controllo(Of DataGridView)(creazione, "RigheCreazioneMultiplaDocumenti")
        Dim articoli = Controllo(Of GroupBox)(creazione, "GroupBoxArticoli")

        Dim testi = Messaggi(Sub()
                                 ' F8 adds a line; the VAT cell, entered, takes the default rate and the line its total
                                 righe.Focus()
                                 righe.CurrentCell = righe(0, 0)
                                 Tasto(creazione, Keys.F8)
                                 Scrivi(righe, 0, 1, "Consulenza")
                                 Scrivi(righe, 0, 3, "2")
                                 Scrivi(righe, 0, 4, "10")
                                 righe.CurrentCell = righe(8, 0)
                             End Sub)
        Assert.Empty(testi)
        Assert.Equal(2, righe.RowCount)
        Assert.Equal("22", righe(8, 0).Value)
        Assert.Equal("20,00", righe(9, 0).FormattedValue)

        ' a period typed in a number is the decimal comma
        righe.CurrentCell = righe(4, 0)
        Dim punto As New KeyPressEventArgs("."c)
        Evento(creazione, "KeyPress", punto)
        Assert.Equal(","c, punto.KeyChar)

        ' F4 in the code column opens the article list, leaving for the quantity closes it
        righe.CurrentCell = righe(0, 1)
        Tasto(creazione, Keys.F4)
        Assert.True(articoli.Visible)
        righe.CurrentCell = righe(3, 1)
        Assert.False(articoli.Visible)
        ' Esc in the lines leaves them as they are (under Mono the program died of it)
        Evento(righe, "KeyDown", New KeyEventArgs(Keys.Escape))
        Assert.Equal("22", righe(8, 0).Value)
        creazione.Close()

        ' the settlement of an empty period: the VAT to pay (0) is shown, the credit is hidden
        Controllo(Of ToolStripMenuItem)(principale, "RegistroLiquidazioneIva").PerformClick()
        Dim registro = Modulo(Of BelneNix.F_RegistroIva)()
        Dim debito = Controllo(Of Label)(registro, "IvaDaVersareADebito")
        Assert.Equal("0,00 €", debito.Text)
        Assert.True(debito.Visible)
        Assert.False(Controllo(Of Label)(registro, "IvaDaVersareACredito").Visible)
    End Sub

    <Fact>
    Public Sub FrecciaNellElencoApertoDelleCommesseCaricaLaSuccessiva()
        Assert.Empty(Messaggi(AddressOf Accedi))
        EseguiMySql("INSERT INTO TabellaCommesse (Codice, Descrizione, Annotazioni, Attiva) VALUES ('C1', 'Alfa', '', 1), ('C2', 'Beta', '', 1), ('C3', 'Gamma', '', 1)", m_Nome & "_dati")
        GetType(BelneNix.F_Documenti).Assembly.GetType("BelneNix.FunzioniGenerali").GetMethod("CaricaDatasetGenericoDiAppoggio").Invoke(Nothing, {"TabellaCommesse"})
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "ConsultaCommesse").PerformClick()
        Dim commessa = Modulo(Of BelneNix.F_Commessa)()
        Dim descrizione = Controllo(Of ComboBox)(commessa, "DescrizioneCommessa")
        descrizione.Focus()
        descrizione.SelectedIndex = 0
        Application.DoEvents()

        ' the list open, Down (WM_KEYDOWN to the combo): under Mono the program died of it
        descrizione.DroppedDown = True
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(descrizione, {Message.Create(descrizione.Handle, &H100, New IntPtr(Keys.Down), IntPtr.Zero)})
        Application.DoEvents()

        Assert.Equal("C2", Controllo(Of TextBox)(commessa, "CodiceCommessa").Text)
        Assert.Equal("Beta", descrizione.Text)
    End Sub

End Class
