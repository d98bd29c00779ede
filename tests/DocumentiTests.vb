' BelneNix documents from the program's start, driven as the user drives them: saved documents
' reopened from the list and from Indietro, a purchase invoice, an archive article with the
' agent's commission, the "Altri dati gestionali" of the rows, a supplier's e-invoice imported,
' FE Ricevute opened before the local FE archive exists and a window opened from an invoice shown by
' Estratto Conto.
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Each test logs in with Accedi, asserting that no message box appears. It then drives
''' F_PrimoAvvio's menu items to open F_Documenti and the other windows, and checks the outcome on
''' screen and in the session's data schema through EseguiMySql. NuovoDocumento, Salva,
''' ApriDallElenco and ValoreDocumento wrap the steps the tests repeat, and Messaggi gathers the
''' message-box texts raised by an action so a test can require none, or just the save confirmation.
''' Dialogs shown with ShowDialog block the calling line, so AltriDati and two tests fill and close
''' them from a WinForms Timer whose Tick runs inside the dialog's own message loop. The Collection
''' attribute keeps these tests in sequence with the others that share AppDataBelneNix.
''' </summary>
<Collection("BelneNix")>
Public Class DocumentiTests
    Inherits SessioneBelneNix

    ''' <summary>
    ''' xUnit passes in the collection's shared fixture, and the base class keeps it as m_AppData.
    ''' </summary>
    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    ''' <summary>
    ''' Every query of this class runs in the session's data schema, named m_Nome plus "_dati".
    ''' </summary>
    Private ReadOnly Property Dati As String
        Get
            Return m_Nome & "_dati"
        End Get
    End Property

    ''' <summary>A new document of the type chosen in the main menu (Crea nuovo documento or Registra
    ''' documento in ingresso), its lines added with F8 (description, quantity, price).</summary>
    Private Function NuovoDocumento(ByVal menu As String, ByVal codice As String, ByVal ParamArray righeDocumento As String()()) As BelneNix.F_Documenti
        ' The string indexer of DropDownItems looks items up by Name, so codice must be the item's
        ' name (for example "FA"), not its caption.
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), menu).DropDownItems(codice).PerformClick()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        ' Each array of righeDocumento fills one line, with its description in column 1, its
        ' quantity in column 3 and its price in column 4. Moving to column 9 of the same row
        ' leaves the price cell before the next F8. Any message box raised along the way fails the
        ' test.
        Assert.Empty(Messaggi(Sub()
                                  righe.Focus()
                                  righe.CurrentCell = righe(0, 0)
                                  For r As Integer = 0 To righeDocumento.Length - 1
                                      Tasto(documento, Keys.F8)
                                      Scrivi(righe, r, 1, righeDocumento(r)(0))
                                      Scrivi(righe, r, 3, righeDocumento(r)(1))
                                      Scrivi(righe, r, 4, righeDocumento(r)(2))
                                      righe.CurrentCell = righe(9, r)
                                  Next
                              End Sub))
        Return documento
    End Function

    Private Shared Sub ScegliPagamento(ByVal documento As BelneNix.F_Documenti, ByVal pagamento As String)
        Dim combo = Controllo(Of ComboBox)(documento, "Pagamento")
        ' FindStringExact returns -1 for a name the combo lacks, and SelectedIndex = -1 only
        ' clears the choice. A misspelled payment therefore shows up later, as a wrong code or due
        ' date, and not here.
        combo.SelectedIndex = combo.FindStringExact(pagamento)
    End Sub

    ''' <summary>Saving a stored document asks first.</summary>
    Private Const Conferma As String = "Attenzione salvare le modifiche apportate al documento visualizzato?"

    Private Shared Function Salva(ByVal documento As BelneNix.F_Documenti) As List(Of String)
        ' A new document is expected to save with no message, while a reopened one must yield
        ' exactly Conferma.
        Return Messaggi(Sub() Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick())
    End Function

    ''' <summary>Storico documenti of the main menu, the document's row of the list, double click.</summary>
    Private Function ApriDallElenco(ByVal indice As String) As BelneNix.F_Documenti
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "StoricoDocumenti").PerformClick()
        Dim griglia = Controllo(Of DataGridView)(Modulo(Of BelneNix.F_ElencoDocumenti)(), "Griglia")
        ' The row is found by the formatted text of its first cell. First throws when no row
        ' matches, and that fails the test. Cell 1 becomes current, as a click on the row would
        ' make it.
        griglia.CurrentCell = griglia.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).FormattedValue) = indice).Cells(1)
        ' OnDoubleClick is protected, so it is reached through reflection; it raises DoubleClick
        ' as a real double click would.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(griglia, {EventArgs.Empty})
        ' Pending messages run here, so the window that the double click opened is shown before it
        ' is looked up.
        Application.DoEvents()
        Return Modulo(Of BelneNix.F_Documenti)()
    End Function

    Private Function ValoreDocumento(ByVal campo As String, ByVal indice As String) As Object
        ' campo and indice go into the SQL text as they are. campo must be a column name and
        ' indice the numeric text of the Indice box. Callers convert the returned object with
        ' CInt, CLng or CDbl.
        Return EseguiMySql("SELECT " & campo & " FROM TabellaDocumenti WHERE Indice = " & indice, Dati)
    End Function

    <Fact>
    Public Sub FatturaConPagamentoRiapertaDallElencoEDaIndietroESalvataDiNuovo()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim documento = NuovoDocumento("NuovoDocumento", "FA", {"Consulenza", "2", "10"})
        ScegliPagamento(documento, "Bonifico 30 GG DF")
        Assert.Empty(Salva(documento))
        Dim indice As String = Controllo(Of TextBox)(documento, "Indice").Text
        ' "01" is the code this archive stores for "Bonifico 30 GG DF".
        Assert.Equal("01", ValoreDocumento("CodicePagamento", indice))
        documento.Close()

        ' the list opens it in a new window: its payment, lines and due date, changed and saved again
        Dim testi As New List(Of String)
        ' Messages from reopening and from editing are gathered together and checked once, below.
        testi.AddRange(Messaggi(Sub() documento = ApriDallElenco(indice)))
        Assert.Equal("Bonifico 30 GG DF", Controllo(Of ComboBox)(documento, "Pagamento").Text)
        Assert.Equal(1, Controllo(Of DataGridView)(documento, "GrigliaScadenze").RowCount)
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        testi.AddRange(Messaggi(Sub()
                                    Scrivi(righe, 0, 3, "3")
                                    righe.CurrentCell = righe(9, 0)
                                End Sub))
        Assert.Empty(testi)
        ' The second save asks first. The totals checked next show that it went ahead: the row
        ' count stays 1, so the row is updated, not added. With quantity 3 the taxable is 3 × 10 =
        ' 30, and 36.6 = 30 × 1.22.
        Assert.Equal({Conferma}, Salva(documento))
        Assert.Equal(indice, Controllo(Of TextBox)(documento, "Indice").Text)
        Assert.Equal(1L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaDocumenti", Dati)))
        Assert.Equal(1, CInt(ValoreDocumento("NumeroDocumento", indice)))
        Assert.Equal(36.6, CDbl(ValoreDocumento("TotaleDocumento", indice)))
        ' The Avere column of the due dates adds up to the new total, so the instalments follow
        ' the resaved amount and not the first 24.40.
        Assert.Equal(36.6, CDbl(EseguiMySql("SELECT SUM(Avere) FROM TabellaScadenze WHERE IndiceDocumentoAssociato = " & indice, Dati)))

        ' Nuovo proposes number 2, Indietro brings back number 1
        testi = Messaggi(Sub()
                             ' Both clicks run inside one Messaggi, so neither may raise a
                             ' message. Indietro must reload the saved number 1 with its payment
                             ' and its total, shown in Italian format.
                             Controllo(Of ToolStripMenuItem)(documento, "NuovoDocumento").PerformClick()
                             Controllo(Of ToolStripMenuItem)(documento, "Indietro").PerformClick()
                         End Sub)
        Assert.Empty(testi)
        Assert.Equal(indice, Controllo(Of TextBox)(documento, "Indice").Text)
        Assert.Equal("Bonifico 30 GG DF", Controllo(Of ComboBox)(documento, "Pagamento").Text)
        Assert.Equal("36,60 €", Controllo(Of Label)(documento, "TotaleDocumento").Text)
    End Sub

    <Fact>
    Public Sub OrdineRiapertoDallElencoTieneIlSuoNumero()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' an invoice and an order, both number 1, in numbering groups of their own
        Dim documento = NuovoDocumento("NuovoDocumento", "FA", {"Consulenza", "2", "10"})
        Assert.Empty(Salva(documento))
        documento.Close()
        ' The order is saved after the invoice yet still gets number 1, because each type keeps
        ' its own numbering.
        documento = NuovoDocumento("NuovoDocumento", "OC", {"Ordine", "1", "5"})
        Assert.Empty(Salva(documento))
        Dim indice As String = Controllo(Of TextBox)(documento, "Indice").Text
        Assert.Equal(1, CInt(ValoreDocumento("NumeroDocumento", indice)))
        documento.Close()

        ' the list opens the order in the window that starts on the invoice type; changed and saved
        Dim testi As New List(Of String)
        testi.AddRange(Messaggi(Sub() documento = ApriDallElenco(indice)))
        ' The list must open the order under its own type code and not under FA.
        Assert.Equal("OC", Controllo(Of ComboBox)(documento, "CodiceDocumento").Text)
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        testi.AddRange(Messaggi(Sub()
                                    Scrivi(righe, 0, 3, "4")
                                    righe.CurrentCell = righe(9, 0)
                                End Sub))
        Assert.Empty(testi)
        Assert.Equal({Conferma}, Salva(documento))
        Assert.Equal(2L, CLng(EseguiMySql("SELECT COUNT(*) FROM TabellaDocumenti", Dati)))
        Assert.Equal(1, CInt(ValoreDocumento("NumeroDocumento", indice)))
        ' Quantity 4 at price 5 gives a taxable of 20. The number stays 1 and there are still two
        ' rows, so the order was updated in place.
        Assert.Equal(20.0, CDbl(ValoreDocumento("TotaleImponibile", indice)))
    End Sub

    <Fact>
    Public Sub FatturaDaFornitoreConDueRigheSalvata()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' The lines give 2 × 10 + 3 × 1,5 = 24,5 of taxable; the price is written with the Italian
        ' decimal comma.
        Dim documento = NuovoDocumento("NuovoDocumentoFornitore", "FAF", {"Acquisto", "2", "10"}, {"Materiale", "3", "1,5"})
        Dim testi = Messaggi(Sub()
                                 Controllo(Of ComboBox)(documento, "RagioneSociale").Text = "Fornitore Srl"
                                 Controllo(Of TextBox)(documento, "RiferimentoDocumento").Text = "Fattura"
                                 Controllo(Of TextBox)(documento, "NumeroDocumentoRiferimento").Text = "A12"
                                 ' The supplier's reference is dated today in the dd/MM/yyyy form
                                 ' that the date box expects.
                                 Controllo(Of TextBox)(documento, "DataDocumentoRiferimento").Text = Today.ToString("dd/MM/yyyy")
                                 Controllo(Of Button)(documento, "InserisciRiferimento").PerformClick()
                             End Sub)
        testi.AddRange(Salva(documento))
        Assert.Empty(testi)
        Dim indice As String = Controllo(Of TextBox)(documento, "Indice").Text
        Assert.Equal("FAF", ValoreDocumento("CodiceDocumento", indice))
        ' 24.5 plus 22% VAT gives 29.89, the stored total.
        Assert.Equal(29.89, CDbl(ValoreDocumento("TotaleDocumento", indice)))
    End Sub

    <Fact>
    Public Sub ArticoloDellArchivioConLaProvvigioneDellAgente()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' The agent earns 5% on turnover, and the article sells at 10 with VAT code 22. Both rows
        ' are inserted straight into the database.
        EseguiMySql("INSERT INTO TabellaAgenti (Codice, Agente, PercentualeProvvigione, Attivo, Predefinito, TipoProvvigione) VALUES ('AG1', 'Rossi', 5, 1, 0, 'Su fatturato');" &
                    "INSERT INTO TabellaArticoli (Codice, Descrizione, UM, CodiceIva, PrezzoVendita1, ArticoloAttivo) VALUES ('ART1', 'Vite', 'nr', '22', 10, 1);", Dati)
        ' The direct inserts bypass the program, so its cached datasets of agents and articles are
        ' reloaded by table name before the document window reads them.
        Dim carica = GetType(BelneNix.F_Documenti).Assembly.GetType("BelneNix.FunzioniGenerali").GetMethod("CaricaDatasetGenericoDiAppoggio")
        carica.Invoke(Nothing, {"TabellaAgenti"})
        carica.Invoke(Nothing, {"TabellaArticoli"})

        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "NuovoDocumento").DropDownItems("FA").PerformClick()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        Dim testi = Messaggi(Sub()
                                 ' The agent is picked by position before any line is added, so
                                 ' the new line takes its percentage.
                                 Controllo(Of ComboBox)(documento, "CodiceAgente").SelectedIndex = 1
                                 righe.Focus()
                                 righe.CurrentCell = righe(0, 0)
                                 Tasto(documento, Keys.F8)
                                 ' the code typed in: its keys reach the window first (KeyPreview)
                                 righe.CurrentCell = righe(0, 0)
                                 For Each c As Char In "ART1"
                                     GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(documento, {New KeyPressEventArgs(c)})
                                 Next
                                 Scrivi(righe, 0, 0, "ART1")
                                 Scrivi(righe, 0, 3, "4")
                                 righe.CurrentCell = righe(9, 0)
                             End Sub)
        ' Typing the code filled in the article's description. Column 5 now holds the agent's 5
        ' percent.
        Assert.Equal("Vite", righe(1, 0).FormattedValue)
        Assert.Equal(5.0, CDbl(righe(5, 0).Value))
        testi.AddRange(Salva(documento))
        Assert.Empty(testi)
        Dim indice As String = Controllo(Of TextBox)(documento, "Indice").Text
        ' The commission is 4 × 10 = 40 at 5%, that is 2.
        Assert.Equal(2.0, CDbl(EseguiMySql("SELECT SUM(Provvigione) FROM TabellaMovimentiAgenti WHERE IndiceDocumento = " & indice, Dati)))
    End Sub

    ''' <summary>The row's "Altri dati gestionali" (its cell in the lines opens the dialog), the entries typed and Inserisci, then closed.</summary>
    Private Shared Sub AltriDati(ByVal documento As BelneNix.F_Documenti, ByVal riga As Integer, ByVal ParamArray voci As String()())
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        ' OnMouseUp opens the dialog modally and does not return until it closes. The Tick checks
        ' every 100 ms until the dialog is visible, stops the timer so it runs once, enters each
        ' (type, text) pair with Inserisci, and closes the dialog. That lets OnMouseUp return and
        ' the Using dispose the timer.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim dialogo = Modulo(Of BelneNix.F_AltriDatiGestionali)()
                                       If Not dialogo.Visible Then Exit Sub
                                       timer.Stop()
                                       For Each voce In voci
                                           Controllo(Of ComboBox)(dialogo, "TipoDato").Text = voce(0)
                                           Controllo(Of TextBox)(dialogo, "RiferimentoTesto").Text = voce(1)
                                           Controllo(Of Button)(dialogo, "Inserisci").PerformClick()
                                       Next
                                       dialogo.Close()
                                   End Sub
            timer.Start()
            ' The cell in NumColAltriDati of the chosen row is made current. A left mouse-up on
            ' the grid then opens that row's dialog.
            righe.CurrentCell = righe(BelneNix.F_Documenti.NumColAltriDati, riga)
            GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(righe, {New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)})
        End Using
    End Sub

    <Fact>
    Public Sub AltriDatiGestionaliDiDueRigheSalvati()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim documento = NuovoDocumento("NuovoDocumento", "FA", {"Consulenza", "2", "10"}, {"Materiale", "3", "1,5"})
        Dim testi = Messaggi(Sub()
                                 ' Row 0 gets two entries and row 1 gets one. The query below,
                                 ' ordered by row and then by Ordinamento, must return them in the
                                 ' order they were inserted.
                                 AltriDati(documento, 0, {"ODA", "Ordine 12"}, {"CIG", "Z123"})
                                 AltriDati(documento, 1, {"ODA", "Ordine 13"})
                             End Sub)
        testi.AddRange(Salva(documento))
        Assert.Empty(testi)
        Dim indice As String = Controllo(Of TextBox)(documento, "Indice").Text
        ' A reader is used because three rows are compared in order. The connection logs in with
        ' the session's user name as both user and password.
        Using c As New MySql.Data.MySqlClient.MySqlConnection("Server=127.0.0.1;User Id=" & Utente & ";Password=" & Utente & ";Database=" & Dati)
            c.Open()
            Dim voci As New List(Of String)
            Using r = New MySql.Data.MySqlClient.MySqlCommand("SELECT TipoDato, RiferimentoTesto FROM TabellaAltriDatiRigheDocumento WHERE IndiceAssociatoDocumento = " & indice & " ORDER BY NumeroRiga, Ordinamento", c).ExecuteReader()
                While r.Read()
                    voci.Add(r.GetString(0) & " " & r.GetString(1))
                End While
            End Using
            Assert.Equal({"ODA Ordine 12", "CIG Z123", "ODA Ordine 13"}, voci)
        End Using
    End Sub

    <Fact>
    Public Sub FatturaXMLImportataConUnaFatturaDaFornitoreApertaNeCreaUnAltra()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim aperta = NuovoDocumento("NuovoDocumentoFornitore", "FAF", {"Acquisto", "2", "10"})
        Dim testi = Messaggi(Sub()
                                 Controllo(Of ComboBox)(aperta, "RagioneSociale").Text = "Fornitore Srl"
                                 Controllo(Of TextBox)(aperta, "RiferimentoDocumento").Text = "Fattura"
                                 Controllo(Of TextBox)(aperta, "NumeroDocumentoRiferimento").Text = "F7"
                                 Controllo(Of TextBox)(aperta, "DataDocumentoRiferimento").Text = Today.ToString("dd/MM/yyyy")
                                 Controllo(Of Button)(aperta, "InserisciRiferimento").PerformClick()
                             End Sub)
        testi.AddRange(Salva(aperta))
        Assert.Empty(testi)
        Dim indice As String = Controllo(Of TextBox)(aperta, "Indice").Text
        ' The file holds one line of 10 × 1.50 = 15.00, and its total is 18.30, which is 15 plus
        ' 22%.
        Dim xml As String = Path.Combine(m_AppData.Cartella, "IT03456789019_00001.xml")
        File.WriteAllText(xml, "<?xml version=""1.0"" encoding=""UTF-8""?><p:FatturaElettronica versione=""FPR12"" xmlns:p=""http://ivaservizi.agenziaentrate.gov.it/docs/xsd/fatture/v1.2""><FatturaElettronicaHeader>" &
            "<CedentePrestatore><DatiAnagrafici><IdFiscaleIVA><IdPaese>IT</IdPaese><IdCodice>03456789019</IdCodice></IdFiscaleIVA><Anagrafica><Denominazione>Alfa Forniture Srl</Denominazione></Anagrafica></DatiAnagrafici>" &
            "<Sede><Indirizzo>Via Verdi 1</Indirizzo><CAP>20100</CAP><Comune>Milano</Comune><Nazione>IT</Nazione></Sede></CedentePrestatore>" &
            "<CessionarioCommittente><DatiAnagrafici><Anagrafica><Denominazione>Ditta Prova</Denominazione></Anagrafica></DatiAnagrafici></CessionarioCommittente></FatturaElettronicaHeader>" &
            "<FatturaElettronicaBody><DatiGenerali><DatiGeneraliDocumento><TipoDocumento>TD01</TipoDocumento><Divisa>EUR</Divisa><Data>2025-03-01</Data><Numero>A-1</Numero><ImportoTotaleDocumento>18.30</ImportoTotaleDocumento></DatiGeneraliDocumento></DatiGenerali>" &
            "<DatiBeniServizi><DettaglioLinee><NumeroLinea>1</NumeroLinea><Descrizione>Viti</Descrizione><Quantita>10.00</Quantita><PrezzoUnitario>1.50</PrezzoUnitario><PrezzoTotale>15.00</PrezzoTotale><AliquotaIVA>22.00</AliquotaIVA></DettaglioLinee></DatiBeniServizi></FatturaElettronicaBody></p:FatturaElettronica>")

        ' Importazione documento XML of the main window (its ShowDialog), the saved invoice still open: the file, the document to create and
        ' Importa; the new document saved, then the import window closed
        Using timer As New Timer With {.Interval = 100}
            ' While the import dialog is modal, this Tick waits for it to be visible, then sets
            ' the file path, rebuilds its tree from the file, picks the supplier-invoice type and
            ' imports. It then saves the new document window and closes the dialog, which lets the
            ' menu click below return.
            AddHandler timer.Tick, Sub()
                                       Dim dialogo = Modulo(Of BelneNix.F_ImportazioneDocumentiXML)()
                                       If Not dialogo.Visible Then Exit Sub
                                       timer.Stop()
                                       Controllo(Of TextBox)(dialogo, "PercorsoFile").Text = xml
                                       dialogo.AggiornaTreeview()
                                       Controllo(Of ComboBox)(dialogo, "Doc").Text = "Fattura da Fornitore  (FAF)"
                                       Controllo(Of Button)(dialogo, "Importa").PerformClick()
                                       ' Modulo returns here the document window that Importa
                                       ' opened, not the invoice saved earlier.
                                       Salva(Modulo(Of BelneNix.F_Documenti)())
                                       dialogo.Close()
                                   End Sub
            timer.Start()
            ' The menu click returns only once the Tick has closed the dialog, and any message box
            ' during the import is gathered and ignored.
            Messaggi(Sub() Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "ImportazioneFE").PerformClick())
        End Using

        ' Ordered by Indice, the invoice opened earlier (20 plus 22% = 24.4) comes first and the
        ' imported one (18.3) second. There are two documents, not one overwritten.
        Assert.Equal("Fornitore Srl 24.4, Alfa Forniture Srl 18.3", EseguiMySql("SELECT GROUP_CONCAT(RagioneSociale, ' ', TotaleDocumento ORDER BY Indice SEPARATOR ', ') FROM TabellaDocumenti WHERE CodiceDocumento = 'FAF'", Dati))
        ' The open invoice keeps only its own line, so the imported line was not written into it.
        Assert.Equal("Acquisto", EseguiMySql("SELECT GROUP_CONCAT(Descrizione) FROM TabellaRighe WHERE IndiceDocumento = " & indice, Dati))
    End Sub

    <Fact>
    Public Sub FERicevuteSenzaArchivioFELocaleDaIlMessaggioENonRestaAperta()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' no DBFE.mdb yet (AggiornaSituazioneLocaleFE has not run): Ricevute opened as the login opens it once the
        ' hub accepts the credentials (F_InviaFatturaXMLzalvoVo.Accedi_Click)
        Dim ricevute = Modulo(Of BelneNix.F_FERicevute)()
        ' Showing the window must raise exactly this one message, and the window must end
        ' disposed, not left open.
        Dim testi = Messaggi(AddressOf ricevute.Show)

        Assert.Equal({"Errore imprevisto! Si consiglia di chiudere BelneNix ed eseguire un'ottimizzazione del database."}, testi)
        Assert.True(ricevute.IsDisposed)
    End Sub

    <Fact>
    Public Sub TabellaPagamentiDiUnaFatturaApertaDallEstrattoContoDopoUnMessaggioVieneAvantiESiChiude()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' One line of 1 × 10, assigned by Indice and name to a customer inserted for the test,
        ' with a payment that creates a due date.
        Dim documento = NuovoDocumento("NuovoDocumento", "FA", {"Consulenza", "1", "10"})
        EseguiMySql("INSERT INTO TabellaAnagrafiche (Codice, RagioneSociale, Cliente, Attiva) VALUES ('C001', 'Rossi Srl', 1, 1)", Dati)
        Controllo(Of ComboBox)(documento, "IndiceAnagrafica").Text = CStr(EseguiMySql("SELECT Indice FROM TabellaAnagrafiche WHERE Codice = 'C001'", Dati))
        Controllo(Of ComboBox)(documento, "RagioneSociale").Text = "Rossi Srl"
        ScegliPagamento(documento, "Bonifico 30 GG DF")
        Salva(documento)
        documento.Close()
        ' Estratto Conto, the invoice's link, "Aprire il documento selezionato?" Yes: the invoice in ShowDialog; there a
        ' message box (F7's question, closed), then the payment's "...": its Tabella Pagamenti, then its Chiudi
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "EstrattoContoClientiFornitori").PerformClick()
        Dim estratto = Modulo(Of BelneNix.F_SituazioneCompletaPagamentiAnagrafiche)()
        Controllo(Of ToolStripMenuItem)(estratto, "VisualizzaEstratti").PerformClick()
        Dim griglia = Controllo(Of DataGridView)(estratto, "Griglia")
        ' Val turns a non-numeric cell into 0, so the first row whose column 10 parses above zero
        ' is taken, and its cell 3 is made current before the click.
        griglia.CurrentCell = griglia.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells(10).FormattedValue) > 0).Cells(3)
        ' All three are set inside the Tick and read only after the grid click has returned.
        Dim pagamenti As Form = Nothing, davanti As Form = Nothing, aperta As Boolean
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       ' An open form with an AcceptButton and a private
                                       ' msgbox_text field is taken to be a message box. Its
                                       ' accept button is pressed, answering the open question
                                       ' with Yes, and this tick ends there; a later tick goes on.
                                       Dim domanda = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.AcceptButton IsNot Nothing AndAlso f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing)
                                       If domanda IsNot Nothing Then domanda.AcceptButton.PerformClick() : Exit Sub
                                       Dim dialogo = Modulo(Of BelneNix.F_Documenti)()
                                       ' Nothing more happens until the invoice is running under
                                       ' ShowDialog.
                                       If Not dialogo.Modal Then Exit Sub
                                       timer.Stop()
                                       Messaggi(Sub() Tasto(dialogo, Keys.F7))
                                       Controllo(Of Button)(dialogo, "ApriPagamento").PerformClick()
                                       pagamenti = Modulo(Of BelneNix.F_TabellaPagamenti)()
                                       ' The active window is recorded while the payments window
                                       ' has been made active through the X server. Its visibility
                                       ' is recorded right after Chiudi.
                                       FinestraAttiva(pagamenti, Sub()
                                                                     davanti = Form.ActiveForm
                                                                     Controllo(Of ToolStripMenuItem)(pagamenti, "Chiudi").PerformClick()
                                                                     aperta = pagamenti.Visible
                                                                 End Sub)
                                       ' Closing the invoice ends its ShowDialog, and the grid
                                       ' click below can then return.
                                       dialogo.Close()
                                   End Sub
            timer.Start()
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(griglia, {EventArgs.Empty})
        End Using
        ' closed after ShowDialog, the invoice is not disposed: a later test's new document would load into it
        Modulo(Of BelneNix.F_Documenti)().Dispose()
        ' Tabella Pagamenti must have been the active form when Chiudi was pressed, and must be
        ' hidden afterwards.
        Assert.Same(pagamenti, davanti)
        Assert.False(aperta)
    End Sub

    ''' <summary>The window manager's part Xvfb lacks: the window becomes the active one (the root window's
    ''' _NET_ACTIVE_WINDOW), and each _NET_ACTIVE_WINDOW request the program then sends is honoured the same way;
    ''' then the action, then the property goes (Mono takes the active window from the input focus again).</summary>
    Private Shared Sub FinestraAttiva(ByVal finestra As Form, ByVal azione As Action)
        ' XOpenDisplay with a null name connects to the display named by the DISPLAY environment
        ' variable. The atom is created if it does not exist yet.
        Dim x = XOpenDisplay(IntPtr.Zero), radice = XDefaultRootWindow(x), atomo = XInternAtom(x, "_NET_ACTIVE_WINDOW", False)
        ' The mask &H80000 is SubstructureNotifyMask on the root window. EWMH clients send their
        ' _NET_ACTIVE_WINDOW requests to the root with that mask, so this connection receives
        ' them.
        XSelectInput(x, radice, New IntPtr(&H80000))
        ' XEvent is a union padded to 24 longs, hence 24 IntPtr elements.
        Dim evento(23) As IntPtr, attiva = finestra.Handle
        Do Until attiva = IntPtr.Zero
            ' The property is set as type XA_WINDOW (atom 33), format 32, mode PropModeReplace
            ' (0). On 64-bit Xlib, format-32 data is passed as longs, hence the IntPtr array. The
            ' loop repeats as long as the program asks for a window during the 200 ms wait; a
            ' round with no request ends it.
            XChangeProperty(x, radice, atomo, New IntPtr(33), 32, 0, {attiva}, 1)
            XSync(x, False)
            Threading.Thread.Sleep(200) : Application.DoEvents() : XSync(x, False)
            attiva = IntPtr.Zero
            While XPending(x) > 0
                XNextEvent(x, evento)
                ' Event type 33 is ClientMessage. In its layout, element 4 is the window it names
                ' and element 5 its message type, so only _NET_ACTIVE_WINDOW requests set the next
                ' window to activate.
                If evento(0).ToInt32() = 33 AndAlso evento(5) = atomo Then attiva = evento(4)
            End While
        Loop
        azione()
        XDeleteProperty(x, radice, atomo)
        XCloseDisplay(x)
    End Sub

    ''' <summary>
    ''' Declare passes String as ANSI by default, so atom names reach Xlib as char*. Boolean goes as
    ''' a 4-byte value, matching Xlib's int Bool.
    ''' </summary>
    Private Declare Function XOpenDisplay Lib "libX11" (ByVal nome As IntPtr) As IntPtr
    Private Declare Function XDefaultRootWindow Lib "libX11" (ByVal x As IntPtr) As IntPtr
    Private Declare Function XInternAtom Lib "libX11" (ByVal x As IntPtr, ByVal nome As String, ByVal esistente As Boolean) As IntPtr
    Private Declare Function XSelectInput Lib "libX11" (ByVal x As IntPtr, ByVal finestra As IntPtr, ByVal maschera As IntPtr) As Integer
    Private Declare Function XChangeProperty Lib "libX11" (ByVal x As IntPtr, ByVal finestra As IntPtr, ByVal proprieta As IntPtr, ByVal tipo As IntPtr, ByVal formato As Integer, ByVal modo As Integer, ByVal dati As IntPtr(), ByVal n As Integer) As Integer
    Private Declare Function XSync Lib "libX11" (ByVal x As IntPtr, ByVal scarta As Boolean) As Integer
    Private Declare Function XPending Lib "libX11" (ByVal x As IntPtr) As Integer
    Private Declare Function XNextEvent Lib "libX11" (ByVal x As IntPtr, ByVal evento As IntPtr()) As Integer
    Private Declare Function XDeleteProperty Lib "libX11" (ByVal x As IntPtr, ByVal finestra As IntPtr, ByVal proprieta As IntPtr) As Integer
    Private Declare Function XCloseDisplay Lib "libX11" (ByVal x As IntPtr) As Integer

End Class
