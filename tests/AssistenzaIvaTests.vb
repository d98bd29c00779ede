' BelneNix: the VAT register with a paid deferred-VAT invoice, the service cards browsed with
' Avanti / Indietro, a scheduled visit fixed and a schedule saved, driven from the program's start as
' the user drives them.
Imports System.Windows.Forms

<Collection("BelneNix")>
Public Class AssistenzaIvaTests
    Inherits SessioneBelneNix

    Public Sub New(ByVal appData As AppDataBelneNix)
        MyBase.New(appData)
    End Sub

    <Fact>
    Public Sub FatturaIvaPerCassaPagataNelRegistroIvaDelPeriodo()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim principale = Modulo(Of BelneNix.F_PrimoAvvio)()

        ' Opzioni › Configurazioni: the company's data and "Esigibilità differita" (iva per cassa)
        Controllo(Of ToolStripMenuItem)(principale, "Configurazioni").PerformClick()
        Dim configurazioni = Modulo(Of BelneNix.F_Configurazioni)()
        For Each campo In {"RagioneSociale:Ditta Prova", "Indirizzo:Via Roma 1", "Cap:00100", "Comune:Roma", "Provincia:RM", "PIva:01234567897"}
            Controllo(Of TextBox)(configurazioni, campo.Split(":"c)(0)).Text = campo.Split(":"c)(1)
        Next
        Dim testi = Messaggi(Sub()
                                Controllo(Of CheckBox)(configurazioni, "IvaPerCassa").Checked = True
                                Controllo(Of ToolStripMenuItem)(configurazioni, "SalvaConfigurazione").PerformClick()
                            End Sub)
        Assert.Empty(testi)
        configurazioni.Close()
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(principale, {EventArgs.Empty})

        ' an invoice of 100 + 22 % paid in cash: its due date is paid today
        Controllo(Of ToolStripMenuItem)(principale, "NuovoDocumento").DropDownItems("FA").PerformClick()
        Dim documento = Modulo(Of BelneNix.F_Documenti)()
        Dim righe = Controllo(Of DataGridView)(documento, "Righe")
        testi = Messaggi(Sub()
                             Controllo(Of ComboBox)(documento, "RagioneSociale").Text = "Mario Rossi"
                             Dim pagamento = Controllo(Of ComboBox)(documento, "Pagamento")
                             pagamento.SelectedIndex = pagamento.FindStringExact("Contanti")
                             righe.Focus()
                             righe.CurrentCell = righe(0, 0)
                             Tasto(documento, Keys.F8)
                             Scrivi(righe, 0, 1, "Consulenza")
                             Scrivi(righe, 0, 3, "1")
                             Scrivi(righe, 0, 4, "100")
                             righe.CurrentCell = righe(9, 0)
                             Controllo(Of ToolStripMenuItem)(documento, "SalvaDocumento").PerformClick()
                         End Sub)
        Assert.Empty(testi)
        Dim dati As String = m_Nome & "_dati"
        Assert.Equal("Differita", EseguiMySql("SELECT EsigibilitaIva FROM TabellaScadenze", dati))
        documento.Close()

        ' Strumenti › Registro / Liquidazione Iva of this period: the payment, with the invoice's VAT
        testi = Messaggi(Sub() Controllo(Of ToolStripMenuItem)(principale, "RegistroLiquidazioneIva").PerformClick())
        Assert.Empty(testi)
        Dim registro = Modulo(Of BelneNix.F_RegistroIva)()
        Dim griglia = Controllo(Of DataGridView)(registro, "Griglia")
        Dim intestazione = Enumerable.Range(0, griglia.RowCount).First(Function(r) CStr(griglia(2, r).Value) = "« Pagamenti vendite con iva ad esigibilità differita »")
        Assert.StartsWith("Fattura N° 1 ", CStr(griglia(2, intestazione + 1).Value))
        Assert.EndsWith("Mario Rossi", CStr(griglia(2, intestazione + 1).Value))
        Assert.Equal(22.0, CDbl(griglia(7, intestazione + 1).Value))
        Assert.Equal("22,00 €", Controllo(Of Label)(registro, "IvaADebito").Text)
    End Sub

    <Fact>
    Public Sub SchedeInterventoDiDateDiverseScorseConAvantiEIndietro()
        Assert.Empty(Messaggi(AddressOf Accedi))
        ' three service cards of this year, of different dates, put in the archive (saving a card from its
        ' window shows the cloud window from a worker thread)
        Dim vuoti As String = "Incaricato, StatoIntervento, Annotazioni, CodiceAnagrafica, RagioneSociale, Indirizzo, Cap, Comune, Provincia, PartitaIva, CodiceFiscale, Stato, RagioneSocialeDestinazione, IndirizzoDestinazione, CapDestinazione, ComuneDestinazione, ProvinciaDestinazione, StatoDestinazione, TelefonoDestinazione, NoteDestinazione, InterventoRiparazioneRichiesta, InterventoRiparazioneEffettuata"
        For n = 1 To 3
            Dim giorno As String = "'" & Year(Now) & "-0" & n & "-1" & n & "'"
            EseguiMySql("INSERT INTO TabellaSchedaAssistenza (CodiceSchedaAssistenza, TipoSchedaAssistenza, NumeroSchedaAssistenza, DataSchedaAssistenza, DataInterventoRiparazione, IndiceAnagrafica, " & vuoti &
                        ") VALUES ('INT', 'Intervento Esterno', " & n & ", " & giorno & ", " & giorno & ", 0" & String.Concat(Enumerable.Repeat(", ''", 22)) & ")", m_Nome & "_dati")
        Next

        ' Interventi › Scheda Intervento opens a new card; Indietro goes back to the first, Avanti forth
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "SchedaInterventoToolStripMenuItem").PerformClick()
        Dim scheda = Modulo(Of BelneNix.F_SchedaAssistenza)()
        Dim viste As New List(Of String)
        Dim testi = Messaggi(Sub()
                                 For Each voce In {"Indietro", "Indietro", "Indietro", "Avanti", "Avanti"}
                                     Controllo(Of ToolStripMenuItem)(scheda, voce).PerformClick()
                                     viste.Add(Controllo(Of TextBox)(scheda, "NumeroSchedaAssistenza").Text & " " & Controllo(Of TextBox)(scheda, "DataSchedaAssistenza").Text)
                                 Next
                             End Sub)
        Assert.Empty(testi)
        Assert.Equal({3, 2, 1, 2, 3}.Select(Function(n) n & " 1" & n & "/0" & n & "/" & Year(Now)), viste)
    End Sub

    <Fact>
    Public Sub VisitaProgrammataFissataColMouseGeneraLaSuccessiva()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        ' a yearly schedule of January: its first visit is next January
        EseguiMySql("INSERT INTO TabellaProgrammazioneInterventi (IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Mese, DescrizioneInterventoProgrammato, Cadenza) VALUES (1, 'CLIGEN', 'CLIENTE GENERICO', 'Gennaio', 'Manutenzione caldaia', 'Annuale')", dati)
        Controllo(Of ToolStripMenuItem)(Modulo(Of BelneNix.F_PrimoAvvio)(), "ProgrammazioneInterventiToolStripMenuItem").PerformClick()
        Dim interventi = Modulo(Of BelneNix.F_InterventiProgrammati)()
        Assert.Single(Messaggi(Sub() Controllo(Of ToolStripMenuItem)(interventi, "AggiornaSituazioneInterventi").PerformClick()))

        ' a click on the visit's Stato (its mouse down and up in the grid), "Fissato", Salva modifiche, Aggiorna interventi
        Dim griglia = Controllo(Of DataGridView)(interventi, "GrigliaInterventi")
        Dim cella = griglia.GetCellDisplayRectangle(18, 0, False)
        For Each evento In {"OnMouseDown", "OnMouseUp"}
            GetType(Control).GetMethod(evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(griglia, {New MouseEventArgs(MouseButtons.Left, 1, cella.X + 5, cella.Y + 5, 0)})
        Next
        CType(griglia.EditingControl, ComboBox).SelectedItem = "Fissato"
        Dim testi = Messaggi(Sub()
                                 Controllo(Of ToolStripMenuItem)(interventi, "SalvaModifiche").PerformClick()
                                 Controllo(Of ToolStripMenuItem)(interventi, "AggiornaSituazioneInterventi").PerformClick()
                             End Sub)
        Assert.StartsWith("Modifiche salvate con successo!", testi(0))
        Assert.Equal((Year(Now) + 1) & " Fissato," & (Year(Now) + 2) & " Da Fissare", EseguiMySql("SELECT GROUP_CONCAT(Anno, ' ', Stato ORDER BY Anno) FROM TabellaInterventiProgrammati", dati))
    End Sub

    <Fact>
    Public Sub ProgrammazioneDelPrimoClienteSalvataColSuoCodice()
        Assert.Empty(Messaggi(AddressOf Accedi))
        Dim dati As String = m_Nome & "_dati"
        ' a schedule of CLIENTE GENERICO, the first (and only) customer of the list
        EseguiMySql("INSERT INTO TabellaDatiCombo (NumeroRiga, RiferimentoCombo, Descrizione) VALUES (1, 'F_ProgrammazioneInterventi_DescrizioneInterventoProgrammato', 'Manutenzione caldaia'); " &
                    "INSERT INTO TabellaProgrammazioneInterventi (IndiceAnagrafica, CodiceAnagrafica, RagioneSociale, Mese, DescrizioneInterventoProgrammato, Cadenza) VALUES (1, 'CLIGEN', 'CLIENTE GENERICO', 'Gennaio', 'Manutenzione caldaia', 'Annuale')", dati)
        Dim programmazione = Modulo(Of BelneNix.F_ProgrammazioneInterventi)()
        programmazione.Show() ' Programmazioni opens it as a dialog
        Dim griglia = Controllo(Of DataGridView)(programmazione, "Griglia")
        Dim inserisci = Controllo(Of Button)(programmazione, "Inserisci")

        ' the schedule clicked and saved with Modifica (its question closed, not answered No) twice, then
        ' Inserisci with the fields it cleared
        Dim testi = Messaggi(Sub()
                                 For n = 1 To 2
                                     Clic(griglia, 3, 0)
                                     inserisci.PerformClick()
                                 Next
                                 inserisci.PerformClick()
                             End Sub)
        Assert.Equal({"Attenzione modificare la programmazione selezionata?", "Attenzione modificare la programmazione selezionata?", "Attenzione, selezionare il cliente!"}, testi)
        Assert.Equal("1 CLIGEN CLIENTE GENERICO", EseguiMySql("SELECT GROUP_CONCAT(IndiceAnagrafica, ' ', CodiceAnagrafica, ' ', RagioneSociale) FROM TabellaProgrammazioneInterventi", dati))
    End Sub

End Class
