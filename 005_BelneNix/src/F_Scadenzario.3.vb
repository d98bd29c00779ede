Imports MySql.Data.MySqlClient

Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

    '*****************************************************************
    Private Sub F_Scadenzario_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next

        g_PrimaRigaVisualizzata = 0

        F_AnteprimaDiStampa.Close()

        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)

        If F_PrimoAvvio.PanelInfo.TabPages.Contains(F_PrimoAvvio.TabPageDashboard) Then
            F_PrimoAvvio.ValorizzaValoriAndamento()
        End If

        On Error GoTo 0
    End Sub

    '*****************************************************************
    Private Sub F_Scadenzario_Load(ByVal sender As System.Object, _
                     ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Scadenzario"

        'selezioniama il carattere della griglia e il colore delle scritte
        With Griglia
            .DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
            .DefaultCellStyle.ForeColor = Color.Black
        End With

        'i tre radiobutton sulla sinistra sono selezionati di default
        Aperte.Checked = True
        Visibili.Checked = True
        TutteDareAvere.Checked = True

        'metto gli anni che si vedono nella combo anno dello scadenzario
        Anno.Items.Add("")
        For iInt As Integer = -1 To 10
            Anno.Items.Add(Year(Now) - iInt)
        Next

        'se ci sono gli agenti attivo il pannello dedicato agli agenti in griglia
        If g_EsistenzaAgenti = True Then
            CaricaAgenti()
            GroupBoxAgente.Enabled = True
        Else
            GroupBoxAgente.Enabled = False
        End If

        'dobbiamo fare in modo che nessuno dei radio button tra cui l'utente può scegliere possa prendere il focus perchè altrimenti a
        'schermo vedremmo le righe della griglia non più colorate di bianco ma di azzurro
        'questo è un problema riscontrato dai nostri clienti quando hanno degli schermi con le scale dei colori particolamente saturate.
        Aperte.TabStop = False
        Saldate.TabStop = False
        Insolute.TabStop = False
        Tutte.TabStop = False

        Visibili.TabStop = False
        Nascoste.TabStop = False
        TutteVisibiliNascoste.TabStop = False

        SoloAvere.TabStop = False
        SoloDare.TabStop = False
        TutteDareAvere.TabStop = False

        'carichiamo il codice banca e la banca utilizzata sulle scadenze
        CaricaBanche()

        'carichiamo i pagamento utilizzati sulle scadenze
        CaricaPagamenti()

        'carichiamo i campi generici delle anagrafiche
        CaricaCampiGenericiAnagrafiche()

        'effettua la ricerca degli elementi che rispondono alle richieste dell'utenti
        AggiornaGriglia()

    End Sub

    '*****************************************************************
    Sub CaricaBanche()
        'ATTIVITA': quando carichiamo lo scadenzario carichiamo anche le
        'banche che sono usate almeno una volta

        'COMMENTO: non occore filtrare sulla scadenza perchè siccome
        'l'anagrafica che non è cliente o fornitore non può avere scadenze
        'allora siamo sicuri di ciò perchè tanto verranno fuori nello scadenzario

        'METODO: serve una variabile appositamente dichiarata perchè il comando
        'che carichiamo a schermo è generico e viene utilizzato anche altrove
        'oltre per lo scadenzario. Per far questo carichiamo il comando all'interno
        'di una variabile 

        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim SelezioneSuCodiceBanca As String
        Dim SelezioneSuBanca As String

        'memorizzo la selezione
        SelezioneSuCodiceBanca = CodiceBanca.Text
        'cancello le voci inserite in precedenza
        CodiceBanca.Text = ""
        CodiceBanca.Items.Clear()
        'ripristino la scelta precedente
        CodiceBanca.Text = SelezioneSuCodiceBanca

        'memorizzo la selezione
        SelezioneSuBanca = Banca.Text
        'cancello le voci inserite in precedenza
        Banca.Text = ""
        Banca.Items.Clear()
        'ripristino la scelta precedente
        Banca.Text = SelezioneSuBanca

        'inserisco una voce nulla
        CodiceBanca.Items.Add("")
        Banca.Items.Add("")

        g_Comando = " select Codice, Banca from TabellaBanche " & _
                    "where Indice > 0 ORDER by Codice "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Lettore = Comando.ExecuteReader

        If Lettore.HasRows = True Then
            Do While Lettore.Read()
                If Not IsDBNull(Lettore("Codice")) Then
                    If Lettore("Codice") <> "" Then
                        CodiceBanca.Items.Add(Lettore("Codice"))
                    End If
                    If Lettore("Banca") <> "" Then
                        Banca.Items.Add(Lettore("Banca"))
                    End If
                End If
            Loop
        End If

        Lettore.Close()

    End Sub

    '*****************************************************************
    Sub CaricaPagamenti()
        'ATTIVITA': quando carichiamo lo scadenzario carichiamo anche i
        'pagamenti che sono usate almeno una volta

        'COMMENTO: non occorre filtrare sulla scadenza perchè siccome
        'l'anagrafica che non è cliente o fornitore non può avere scadenze
        'allora siamo sicuri di ciò perchè tanto verranno fuori nello scadenzario

        'METODO: serve una variabile appositamente dichiarata perchè il comando
        'che carichiamo a schermo è generico e viene utilizzato anche altrove
        'oltre per lo scadenzario. Per far questo carichiamo il comando all'interno
        'di una variabile 

        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        'cancello le voci inserite in precedenza
        CodicePagamento.Text = ""
        CodicePagamento.Items.Clear()

        'cancello le voci inserite in precedenza
        Pagamento.Text = ""
        Pagamento.Items.Clear()

        'inserisco una voce nulla
        CodicePagamento.Items.Add("")
        Pagamento.Items.Add("")

        g_Comando = " select MIN(CodicePagamento) as PrimoCodice, " & _
                    "MIN(Pagamento) as PrimoPagamento from TabellaDocumenti " & _
                    "where Indice > 0 group by Pagamento ORDER by Pagamento "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Lettore = Comando.ExecuteReader

        If Lettore.HasRows = True Then
            Do While Lettore.Read()
                If Not IsDBNull(Lettore("PrimoPagamento")) Then
                    If Lettore("PrimoPagamento") <> "" Then
                        Pagamento.Items.Add(Lettore("PrimoPagamento"))
                        CodicePagamento.Items.Add(Lettore("PrimoCodice"))
                    End If
                End If
            Loop
        End If

        Lettore.Close()

    End Sub

    '*****************************************************************
    Sub CaricaAgenti()
        'FATTO 09/01/2011

        'ATTIVITA': carica gli agenti che vengono gestiti nella relativa groupbox

        On Error Resume Next

        'inizializza le variabili locali

        Dim Riga As Integer
        Dim SelezioneSuCodiceAgente As String
        Dim SelezioneSuAgente As String

        'memorizzo la selezione
        SelezioneSuAgente = Agente.Text
        'cancello le voci inserite in precedenza
        Agente.Text = ""
        Agente.Items.Clear()
        'ripristino la scelta precedente
        Agente.Text = SelezioneSuAgente

        'memorizzo la selezione
        SelezioneSuCodiceAgente = CodiceAgente.Text
        'cancello le voci inserite in precedenza
        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()
        'ripristino la scelta precedente
        CodiceAgente.Text = SelezioneSuCodiceAgente

        'inserisco una voce nulla
        CodiceAgente.Items.Add("")
        Agente.Items.Add("")
        For Riga = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Riga).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Riga).Item("Agente"))
        Next

        On Error GoTo 0

    End Sub

    '*****************************************************************
    Sub CaricaCampiGenericiAnagrafiche()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        Campo1Anagrafiche.Items.Add("")
        Campo2Anagrafiche.Items.Add("")
        Campo3Anagrafiche.Items.Add("")
        Campo4Anagrafiche.Items.Add("")
        Campo5Anagrafiche.Items.Add("")
        Campo6Anagrafiche.Items.Add("")
        Campo7Anagrafiche.Items.Add("")
        Campo8Anagrafiche.Items.Add("")
        Campo9Anagrafiche.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo " & _
                    "Where RiferimentoCombo = 'Campo1_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo2_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo3_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo4_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo5_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo6_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo7_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo8_Anagrafica' " & _
                    "or RiferimentoCombo = 'Campo9_Anagrafica' " & _
                    "ORDER BY RiferimentoCombo, NumeroRiga"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Lettore = Comando.ExecuteReader

        If Lettore.HasRows = True Then
            Do While Lettore.Read()
                Select Case Lettore("RiferimentoCombo")
                    Case "Campo1_Anagrafica" : Campo1Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo2_Anagrafica" : Campo2Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo3_Anagrafica" : Campo3Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo4_Anagrafica" : Campo4Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo5_Anagrafica" : Campo5Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo6_Anagrafica" : Campo6Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo7_Anagrafica" : Campo7Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo8_Anagrafica" : Campo8Anagrafiche.Items.Add(Lettore("Descrizione"))
                    Case "Campo9_Anagrafica" : Campo9Anagrafiche.Items.Add(Lettore("Descrizione"))
                End Select
            Loop
        End If

        Lettore.Close()
    End Sub

    '*****************************************************************
    Sub AggiornaGriglia()
        'richiamato per cambiare le scadenze visibili in griglia a seguito di variazione della query
        'di selezione iniziale o dopo l'inserimento di una nuova scadenza.

        Dim PrimoIndice As Integer

        PrimoIndice = Griglia.FirstDisplayedScrollingRowIndex

        If PrimoIndice < 0 Then PrimoIndice = 0

        Me.Cursor = Cursors.WaitCursor

        'rendo invisibile al griglia per aumentare la velocità di elaborazione
        Griglia.Visible = False
        'all'inizio la griglia non ha alcuna specifica e va creata completamente
        Griglia.DataSource = Nothing
        'le reimposto a zero in modo che parta sempre da zero
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False

        'aggiorniamo la 'QuerySelezioneGenerale' perchè può essere variata dal caricamento del preferito
        'oppure dalle diverse selezioni effettuate tramite gi appositi pannelli collassabili
        CompilaQuerySelezioneGenerale()

        Query = "select * from (TabellaScadenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica) " & _
                "LEFT JOIN TabellaPagamenti ON TabellaPagamenti.Codice = TabellaScadenze.CodicePagamento " & _
                "where TabellaScadenze.indice > 0 " & QuerySelezioneGenerale


        Try
            Dim Data As New DataSet, ComandoDati As MySqlDataAdapter
            ComandoDati = New MySqlDataAdapter(Query, ConnessioneDB)
            ComandoDati.Fill(Data, "TabellaScadenze")


            'imposto le colonne della griglia
            Dim CampoIndice As New DataGridViewTextBoxColumn
            Dim CampoDataScadenza As New DataGridViewTextBoxColumn
            Dim CampoRiferimento As New DataGridViewTextBoxColumn
            Dim CampoAnagrafica As DataGridViewTextBoxColumn

            Dim CampoDescrizione As New DataGridViewTextBoxColumn
            Dim CampoTipoPagamento As New DataGridViewTextBoxColumn
            Dim CampoBancaUsata As New DataGridViewTextBoxColumn
            Dim CampoAvere As DataGridViewTextBoxColumn
            Dim CampoDare As DataGridViewTextBoxColumn
            Dim CampoResiduoDaPagare As New DataGridViewTextBoxColumn

            Dim CampoSaldata As New DataGridViewTextBoxColumn
            Dim CampoInsoluta As New DataGridViewTextBoxColumn
            Dim CampoApertura As New DataGridViewTextBoxColumn

            Dim CampoSelezione As New DataGridViewCheckBoxColumn

            Dim CampoPulsante As New DataGridViewImageColumn

            Dim CampoRiferimentoInterno As New DataGridViewTextBoxColumn
            Dim CampoRiferimentoFornitore As DataGridViewTextBoxColumn

            Dim CampoIndiceAnagrafica As New DataGridViewTextBoxColumn
            Dim CampoIndiceDocumento As New DataGridViewTextBoxColumn

            Dim CampoCodiceAnagrafica As DataGridViewTextBoxColumn
            Dim CampoPartitaIva As New DataGridViewTextBoxColumn

            Dim CampoEsigibilitaIva As DataGridViewTextBoxColumn

            'preparo l'indice che è invisibile
            CampoIndice.DataPropertyName = "Indice"
            CampoIndice.HeaderText = "Indice"
            CampoIndice.Name = "Indice"


            CampoIndiceDocumento.DataPropertyName = "IndiceDocumentoAssociato"
            CampoIndiceDocumento.HeaderText = "IndiceDocumentoAssociato"
            CampoIndiceDocumento.Name = "IndiceDocumentoAssociato"
            CampoIndiceDocumento.Width = 100

            'preparo l'indice che è invisibile
            CampoIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
            CampoIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
            CampoIndiceAnagrafica.Name = "IndiceAnagrafica"

            CampoDataScadenza.DataPropertyName = "Data"
            CampoDataScadenza.HeaderText = "Data"
            CampoDataScadenza.Name = "Data"
            CampoDataScadenza.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            CampoDataScadenza.Width = 70

            CampoAnagrafica = New DataGridViewTextBoxColumn
            CampoAnagrafica.DataPropertyName = "Anagrafica"
            CampoAnagrafica.HeaderText = "Ragione Sociale"
            CampoAnagrafica.Name = "Anagrafica"
            CampoAnagrafica.Width = 240
            CampoAnagrafica.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

            CampoDescrizione.DataPropertyName = "Descrizione255"
            CampoDescrizione.HeaderText = "Descrizione"
            CampoDescrizione.Name = "Descrizione255"
            CampoDescrizione.Width = 120

            CampoRiferimento.DataPropertyName = "Riferimento"
            CampoRiferimento.HeaderText = "Riferimento"
            CampoRiferimento.Name = "Riferimento"
            CampoRiferimento.Width = 280

            CampoTipoPagamento.DataPropertyName = "CodicePagamento"
            CampoTipoPagamento.Name = "CodicePagamento"
            CampoTipoPagamento.HeaderText = "Pagam."
            CampoTipoPagamento.Width = 60

            CampoBancaUsata.DataPropertyName = "CodiceBanca"
            CampoBancaUsata.HeaderText = "Banca"
            CampoBancaUsata.Name = "CodiceBanca"
            CampoBancaUsata.Width = 60

            CampoDare = New DataGridViewTextBoxColumn
            CampoDare.DataPropertyName = "Dare"
            CampoDare.HeaderText = "Dare"
            CampoDare.Name = "Dare"
            CampoDare.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CampoDare.DefaultCellStyle.Format = g_FormatoValuta
            CampoDare.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            CampoDare.DefaultCellStyle.BackColor = TotaleDare.BackColor
            CampoDare.Width = 85

            CampoAvere = New DataGridViewTextBoxColumn
            CampoAvere.DataPropertyName = "Avere"
            CampoAvere.HeaderText = "Avere"
            CampoAvere.Name = "Avere"
            CampoAvere.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CampoAvere.DefaultCellStyle.Format = g_FormatoValuta
            CampoAvere.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
            CampoAvere.DefaultCellStyle.BackColor = TotaleAvere.BackColor
            CampoAvere.Width = 85

            CampoResiduoDaPagare.DataPropertyName = "ResiduoDaPagare"
            CampoResiduoDaPagare.HeaderText = "Residuo"
            CampoResiduoDaPagare.Name = "ResiduoDaPagare"
            CampoResiduoDaPagare.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            CampoResiduoDaPagare.DefaultCellStyle.Format = g_FormatoValuta
            CampoResiduoDaPagare.DefaultCellStyle.ForeColor = Color.Gray
            CampoResiduoDaPagare.DefaultCellStyle.BackColor = Label5.BackColor
            CampoResiduoDaPagare.Width = 70

            CampoApertura.DataPropertyName = "Aperta"
            CampoApertura.HeaderText = "Aperta"
            CampoApertura.Name = "Aperta"
            CampoApertura.Width = 100

            CampoSaldata.DataPropertyName = "Saldata"
            CampoSaldata.HeaderText = "Saldata"
            CampoSaldata.Name = "Saldata"
            CampoSaldata.Width = 100

            CampoInsoluta.DataPropertyName = "Insoluta"
            CampoInsoluta.HeaderText = "Insoluta"
            CampoInsoluta.Name = "Insoluta"
            CampoInsoluta.Width = 100

            CampoSelezione.DataPropertyName = ""
            CampoSelezione.HeaderText = " "
            CampoSelezione.Name = ""
            CampoSelezione.ReadOnly = False
            CampoSelezione.Width = 40

            CampoPulsante.Image = PulsantePerImmagine.Image
            CampoPulsante.DataPropertyName = ""
            CampoPulsante.HeaderText = ""
            CampoPulsante.Name = ""
            CampoPulsante.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            CampoPulsante.Width = 29

            'preparo l'indice che è invisibile
            CampoRiferimentoInterno.DataPropertyName = "RiferimentoDocumentoInterno"
            CampoRiferimentoInterno.HeaderText = "RiferimentoDocumentoInterno"
            CampoRiferimentoInterno.Name = "RiferimentoDocumentoInterno"
            CampoRiferimentoInterno.Width = 180

            CampoRiferimentoFornitore = New DataGridViewTextBoxColumn
            CampoRiferimentoFornitore.DataPropertyName = "RiferimentoDocumentoFornitore"
            CampoRiferimentoFornitore.HeaderText = "RiferimentoDocumentoFornitore"
            CampoRiferimentoFornitore.Name = "RiferimentoDocumentoFornitore"
            CampoRiferimentoFornitore.Width = 180

            CampoCodiceAnagrafica = New DataGridViewTextBoxColumn
            CampoCodiceAnagrafica.DataPropertyName = "TabellaAnagrafiche.Codice"
            CampoCodiceAnagrafica.HeaderText = "CodiceAnagrafica"
            CampoCodiceAnagrafica.Name = "TabellaAnagrafiche.Codice"

            CampoPartitaIva.DataPropertyName = "PartitaIva"
            CampoPartitaIva.HeaderText = "P.Iva"
            CampoPartitaIva.Name = "PartitaIva"

            CampoEsigibilitaIva = New DataGridViewTextBoxColumn
            CampoEsigibilitaIva.DataPropertyName = "EsigibilitaIva"
            CampoEsigibilitaIva.HeaderText = "EsigibilitaIva"
            CampoEsigibilitaIva.Name = "EsigibilitaIva"

            'Imposto la colonna  nella griglia
            Griglia.Columns.Insert(0, CampoIndice)
            Griglia.Columns.Insert(1, CampoIndiceDocumento)
            Griglia.Columns.Insert(2, CampoIndiceAnagrafica)
            Griglia.Columns.Insert(3, CampoDataScadenza)
            Griglia.Columns.Insert(4, CampoAnagrafica)


            Griglia.Columns.Insert(5, CampoDescrizione)

            Griglia.Columns.Insert(6, CampoRiferimento)

            Griglia.Columns.Insert(7, CampoTipoPagamento)

            Griglia.Columns.Insert(8, CampoBancaUsata)
            Griglia.Columns.Insert(9, CampoDare)
            Griglia.Columns.Insert(10, CampoAvere)
            Griglia.Columns.Insert(11, CampoResiduoDaPagare)
            Griglia.Columns.Insert(12, CampoApertura)
            Griglia.Columns.Insert(13, CampoSaldata)
            Griglia.Columns.Insert(14, CampoInsoluta)
            Griglia.Columns.Insert(15, CampoSelezione)
            Griglia.Columns.Insert(16, CampoPulsante)
            Griglia.Columns.Insert(17, CampoRiferimentoInterno)
            Griglia.Columns.Insert(18, CampoRiferimentoFornitore)
            Griglia.Columns.Insert(19, CampoCodiceAnagrafica)
            Griglia.Columns.Insert(20, CampoPartitaIva)
            Griglia.Columns.Insert(21, CampoEsigibilitaIva)

            Griglia.DataSource = Data.Tables("TabellaScadenze").DefaultView

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
        End Try

        Griglia.Columns(0).Visible = False
        Griglia.Columns(1).Visible = False
        Griglia.Columns(2).Visible = False
        Griglia.Columns(7).Visible = False
        Griglia.Columns(8).Visible = False
        Griglia.Columns(12).Visible = False
        Griglia.Columns(13).Visible = False
        Griglia.Columns(14).Visible = False
        Griglia.Columns(17).Visible = False
        Griglia.Columns(18).Visible = False
        Griglia.Columns(19).Visible = False
        Griglia.Columns(20).Visible = False
        Griglia.Columns(21).Visible = False

        Griglia.Columns(15).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(16).SortMode = DataGridViewColumnSortMode.NotSortable

        'calcoliamo il piede
        CalcolaTotali()

        Griglia.Visible = True

        CancellazioneMultipla.Enabled = False
        InserisciScadenza.Enabled = True
        SaldaScadenze.Enabled = False

        Griglia.ClearSelection()

        Griglia.Sort(Griglia.Columns(CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, Griglia.Name, "Ordinamento"))
        'effettuiamo la selezione della riga precedentemete selezionata oppure, se si è effettuato un ordinamento, andiamo in fondo
        If PrimoIndice > 0 And NonRipristinareTopRow = False Then
            If PrimoIndice < Griglia.RowCount Then
                Griglia.FirstDisplayedScrollingRowIndex = PrimoIndice
            End If
        ElseIf Griglia.SortOrder = SortOrder.Ascending Then
            If Griglia.RowCount > 2 Then
                'poichè l'ultima riga è nuova e vuota andiamo avanti di due unità e non una
                Griglia.FirstDisplayedScrollingRowIndex = Griglia.RowCount - 2
            End If
        End If

        If Griglia.Columns.GetColumnsWidth(DataGridViewElementStates.Visible) < Griglia.Width - 5 Then
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 901 - 17, 9)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 921 - 17, 9)
        Else
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 901, 9)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 921, 9)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    '*****************************************************************
    Sub CalcolaTotali()

        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        g_Comando = "select sum(Dare) as SommaDiDare, sum(Avere) as SommaDiAvere from (TabellaScadenze LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Indice = TabellaScadenze.IndiceAnagrafica) " & _
                    "LEFT JOIN TabellaPagamenti ON TabellaPagamenti.Codice = TabellaScadenze.CodicePagamento " & _
                    "where TabellaScadenze.indice > 0 " & QuerySelezioneGenerale

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader

        If Lettore.HasRows Then
            Lettore.Read()
            If Not IsDBNull(Lettore("SommaDiAvere")) Then
                TotaleAvere.Text = Lettore("SommaDiAvere")
            Else
                TotaleAvere.Text = "0"
            End If

            If Not IsDBNull(Lettore("SommaDiDare")) Then
                TotaleDare.Text = Lettore("SommaDiDare")
            Else
                TotaleDare.Text = "0"
            End If
        Else
            TotaleAvere.Text = "0"
            TotaleDare.Text = "0"
        End If

        Lettore.Close()

        TotaleAvere.Text = FormatNumber(ConvertiInNumero(TotaleAvere.Text), g_DecimaliValuta, , , ) & " €"

        TotaleDare.Text = FormatNumber(ConvertiInNumero(TotaleDare.Text), g_DecimaliValuta, , , ) & " €"

        Saldo.Text = FormatNumber(ConvertiInNumero(TotaleAvere.Text) - ConvertiInNumero(TotaleDare.Text), g_DecimaliValuta, , , ) & " €"

        ResiduoAvere.Text = FormatNumber(ImportiResiduiAvere(), g_DecimaliValuta, , , ) & " €"
        ResiduoDare.Text = FormatNumber(ImportiResiduiDare(), g_DecimaliValuta, , , ) & " €"

        ResiduoSaldo.Text = FormatNumber(ConvertiInNumero(ResiduoAvere.Text) - ConvertiInNumero(ResiduoDare.Text), g_DecimaliValuta, , , ) & " €"

        PagatoAvere.Text = FormatNumber(ImportoPagatoAvere(), g_DecimaliValuta, , , ) & " €"
        PagatoDare.Text = FormatNumber(ImportoPagatoDare(), g_DecimaliValuta, , , ) & " €"

        PagatoSaldo.Text = FormatNumber(ConvertiInNumero(PagatoAvere.Text) - ConvertiInNumero(PagatoDare.Text), g_DecimaliValuta, , , ) & " €"

    End Sub

End Class
