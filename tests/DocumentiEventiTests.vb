' The document window's fields typed in as the user types them: Invio through the transport,
' carrier, vehicle and reference fields, the withholding share that the totals follow, a reference
' clicked in its grid and the manual due dates set as the XML import sets them; each document saved.
Imports System.Reflection
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class DocumentiEventiTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    ''' <summary>A key typed in a field (its KeyPress, as the keyboard delivers it); True when the field swallows it.</summary>
    Private Shared Function Premi(ByVal campo As Control, ByVal tasto As Char) As Boolean
        Dim e As New KeyPressEventArgs(tasto)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(campo, {e})
        Application.DoEvents()
        Return e.Handled
    End Function

    ''' <summary>A click on a control (its Click).</summary>
    Private Shared Sub Clic(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The fields of a box typed in one after the other, each left with Invio from where the previous one
    ''' put the focus; then the focus is on "dopo" (by default Invio in the last field keeps it there).</summary>
    Private Shared Sub Scorri(ByVal documento As Form, ByVal campi() As String, ByVal testi() As String, Optional ByVal dopo As String = Nothing)
        Controllo(Of Control)(documento, campi(0)).Focus()
        Application.DoEvents()
        For i As Integer = 0 To campi.Length - 1
            Dim campo = Controllo(Of Control)(documento, campi(i))
            Assert.True(campo.ContainsFocus, campi(i))
            campo.Text = testi(i)
            Assert.True(Premi(campo, ChrW(13)), campi(i))
        Next
        Assert.True(Controllo(Of Control)(documento, If(dopo, campi(campi.Length - 1))).ContainsFocus, dopo)
    End Sub

    Private Function Nuovo(ByVal codice As String) As BelneNix.F_Documenti
        Assert.Empty(Messaggi(AddressOf Accedi))
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovoDocumento").DropDownItems(codice).PerformClick()
        ' the window opens with the focus on the customer's name
        Application.DoEvents()
        Return Modulo(Of BelneNix.F_Documenti)()
    End Function

    Private Function Salva(ByVal documento As BelneNix.F_Documenti) As String
        Assert.Empty(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()))
        Return Controllo(Of TextBox)(documento, "Indice").Text
    End Function

    <Fact>
    Public Sub DdtInvioScorreTrasportoVettoreEAutomezzo()
        Dim documento = Nuovo("DDT")
        Controllo(Of Control)(documento, "RagioneSociale").Text = "Bianchi Spa"
        Controllo(Of Button)(documento, "VisualizzaDatiAccompagnatori").PerformClick()
        ' U.M. stands before Peso in the box; the date is completed on leaving it
        Scorri(documento, {"TrasportoAMezzoDi", "DataInizioTrasporto", "OraInizioTrasporto", "Causale", "Porto", "Aspetto", "Colli", "UMPeso", "Peso"},
               {"Vettore", "151226", "10:30", "Vendita", "Franco", "Scatole", "3", "kg", "12,5"})
        Assert.Equal("15/12/2026", Controllo(Of TextBox)(documento, "DataInizioTrasporto").Text)
        Scorri(documento, {"RagioneSocialeVettore", "IndirizzoVettore", "CapVettore", "ComuneVettore", "ProvinciaVettore", "PartitaIvaVettore", "NumeroIscrizioneAlboVettore"},
               {"Trasporti Verdi", "Via Po 2", "20100", "Milano", "MI", "01234567890", "MI123"})
        Scorri(documento, {"CodiceAutomezzo", "DescrizioneAutomezzo", "Modello", "Targa", "Proprietario"},
               {"AB1", "Furgone", "Ducato", "AB123CD", "Bianchi"})

        Dim indice = Salva(documento)
        Dim dati As String = m_Nome & "_dati"
        Assert.Equal("2026-12-15|12.5|kg|MI|MI123|Bianchi", EseguiMySql("SELECT CONCAT_WS('|', DataInizioTrasporto, Peso, UMPeso, ProvinciaVettore, NumeroIscrizioneAlboVettore, Proprietario) FROM TabellaDocumenti WHERE Indice = " & indice, dati))
    End Sub

    <Fact>
    Public Sub FatturaConRitenutaSuMetaImponibileERiferimenti()
        Dim documento = Nuovo("FA")
        Dim dati As String = m_Nome & "_dati"
        ' the generic customer's card withholds 20% on the whole taxable (saving a card reloads the archive)
        EseguiMySql("UPDATE TabellaAnagrafiche SET RitenutaAcconto = 20, PercentualeCalcoloRitenuta = 100 WHERE Codice = 'CLIGEN'", dati)
        GetType(BelneNix.F_Documenti).Assembly.GetType("BelneNix.FunzioniGenerali").GetMethod("CaricaDatasetGenericoDiAppoggio").Invoke(Nothing, {"TabellaAnagrafiche"})
        Dim codice = Controllo(Of TextBox)(documento, "CodiceAnagrafica")
        codice.Focus()
        codice.Text = "CLIGEN"
        Premi(codice, ChrW(13))
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        Assert.Empty(Messaggi(Sub()
                                  righe.Focus()
                                  righe.CurrentCell = righe(0, 0)
                                  Tasto(documento, Keys.F8)
                                  Scrivi(righe, 0, 1, "Consulenza")
                                  Scrivi(righe, 0, 3, "1")
                                  Scrivi(righe, 0, 4, "1000")
                                  righe.CurrentCell = righe(9, 0)
                              End Sub))
        ' the line ticked in its withholding column (Rit.)
        righe.CurrentCell = righe(11, 0)
        Clic(righe)
        Assert.Equal("-200,00", Controllo(Of TextBox)(documento, "TotaleRitenuta").Text)

        ' the withholding on half the taxable: the totals follow each key; more than 100 is taken as 100
        Dim quota = Controllo(Of TextBox)(documento, "PercentualeCalcoloRitenuta")
        quota.Focus()
        For Each testo In {"150", "50"}
            quota.Text = testo
            GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(quota, {New KeyEventArgs(Keys.D0)})
        Next
        Assert.Equal("-100,00", Controllo(Of TextBox)(documento, "TotaleRitenuta").Text)
        Assert.Equal("1.120,00 €", Controllo(Of Label)(documento, "NettoDaPagare").Text)

        ' two references typed in with Invio up to "»"; the one clicked in the grid shows in the fields
        Controllo(Of TabControl)(documento, "TabBancaPagamento").SelectedTab = Controllo(Of TabPage)(documento, "TabPageRiferimenti")
        For Each riferimento In {({"DDT", "12", "011226"}), ({"Ordine", "7/A", "201126"})}
            Scorri(documento, {"RiferimentoDocumento", "NumeroDocumentoRiferimento", "DataDocumentoRiferimento"}, riferimento, "InserisciRiferimento")
            Controllo(Of Button)(documento, "InserisciRiferimento").PerformClick()
        Next
        Dim griglia = Controllo(Of DataGridView)(documento, "GrigliaRiferimenti")
        griglia.Rows(0).Selected = True
        Clic(griglia)
        Assert.Equal({"DDT", "12", "01/12/2026"}, {"RiferimentoDocumento", "NumeroDocumentoRiferimento", "DataDocumentoRiferimento"}.Select(Function(n) Controllo(Of TextBox)(documento, n).Text))

        Dim indice = Salva(documento)
        Assert.Equal("50|100", EseguiMySql("SELECT CONCAT_WS('|', PercentualeCalcoloRitenuta, ABS(TotaleRitenuta)) FROM TabellaDocumenti WHERE Indice = " & indice, dati))
        Assert.Equal("DDT 12 2026-12-01|Ordine 7/A 2026-11-20", EseguiMySql("SELECT GROUP_CONCAT(CONCAT_WS(' ', DocumentoRiferimento, NumeroDocumentoRiferimento, DataDocumentoRiferimento) ORDER BY DataDocumentoRiferimento DESC SEPARATOR '|') FROM TabellaRiferimentiDocumenti WHERE IndiceDocumentoAssociato = " & indice, dati))
    End Sub

    <Fact>
    Public Sub ScadenzeManualiDellImportazioneRestanoAlSalvataggio()
        Dim documento = Nuovo("FA")
        Controllo(Of Control)(documento, "RagioneSociale").Text = "Mario Rossi"
        ' the XML import switches the document to manual due dates on the option buttons
        Controllo(Of RadioButton)(documento, "ScadenzeManuali").Checked = True
        Assert.True(Controllo(Of CheckBox)(documento, "UtilizzaScadenzeManuali").Checked)
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        Assert.Empty(Messaggi(Sub()
                                  righe.Focus()
                                  righe.CurrentCell = righe(0, 0)
                                  Tasto(documento, Keys.F8)
                                  Scrivi(righe, 0, 1, "Materiale")
                                  Scrivi(righe, 0, 3, "1")
                                  Scrivi(righe, 0, 4, "100")
                                  righe.CurrentCell = righe(9, 0)
                              End Sub))
        ' two instalments typed in: date, Invio, amount, Invio on to the payment, "»"
        For Each scadenza In {({"311226", "61"}), ({"310127", "61"})}
            Scorri(documento, {"DataScadenza", "ImportoScadenza"}, scadenza, "DescrizionePagamentoScadenza")
            Controllo(Of Button)(documento, "InserisciScadenza").PerformClick()
        Next

        Dim indice = Salva(documento)
        Dim dati As String = m_Nome & "_dati"
        Assert.Equal(1, CInt(EseguiMySql("SELECT ScadenzeManuali FROM TabellaDocumenti WHERE Indice = " & indice, dati)))
        Assert.Equal("2026-12-31 61|2027-01-31 61", EseguiMySql("SELECT GROUP_CONCAT(CONCAT_WS(' ', DataScadenza, ImportoScadenza) ORDER BY DataScadenza SEPARATOR '|') FROM TabellaScadenzeDocumenti WHERE IndiceDocumento = " & indice, dati))
    End Sub

End Class
