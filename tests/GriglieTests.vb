' The grids of BelneNix clicked with the mouse: the button's messages reach the grid as the message
' loop hands them over (its window procedure: the press, then the release).
Imports System.Reflection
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

End Class
