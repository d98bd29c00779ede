' Handles part of the document form: destination-address lookup, bank details, payment lists and
' the placeholder labels of some entry fields. Key releases in the province, comune and CAP boxes
' run queries on the Comuni table through the shared OleDb connection ConnessioneDBCOMUNI, which
' each lookup opens and closes again. Results go into the "found" labels or the ComuniTrovati2
' list, and Enter or a double-click copies them into the destination fields. Bank and payment data
' come from tables already loaded into DataSetGenericoDiAppoggio. CaricaDatiBancari decides which
' bank tabs to show and then fills them through CaricaDatiBancaPropria, CaricaDatiBancaCliente and
' CaricaDatiBancaDaCodice.
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    '******************************************************************************************
    'Selezione capoluogo comune da provincia
    '******************************************************************************************
    Sub TrovaComuniDaProvincia2()
        Dim MySQLComune As New OleDb.OleDbCommand
        Dim MyReaderComune As OleDb.OleDbDataReader
        Dim Conteggio As Integer

        ' The list is emptied first so names from an earlier lookup never mix with the new result.
        ComuniTrovati2.Items.Clear()
        ' The shared connection must be closed when this runs, because Open on an already open
        ' connection throws; every lookup in this file closes it again before returning.
        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()

        ' The row count is fetched first and picks the display mode: 0 hides the result panel, 1
        ' shows the single comune in labels, more than 1 fills the list.
        g_Comando = "Select count(*) FROM Comuni where Provincia = ? "
        MySQLComune.CommandText = g_Comando
        MySQLComune.Connection = ConnessioneDBCOMUNI
        ' OleDb binds "?" placeholders by position, so the parameter name does not matter; the
        ' parameter stays on the command and is reused by the second query below.
        MySQLComune.Parameters.AddWithValue("@Provincia", ProvinciaDestinazione.Text)

        Conteggio = MySQLComune.ExecuteScalar
        g_Comando = "Select * FROM Comuni where Provincia = ? order by Comune "
        MySQLComune.CommandText = g_Comando
        MySQLComune.Connection = ConnessioneDBCOMUNI
        ' The reader is opened before branching so that one Close after the If serves every
        ' branch, including the empty one.
        MyReaderComune = MySQLComune.ExecuteReader

        If Conteggio <> 0 Then
            If Conteggio > 1 Then

                ' Each row adds its comune name in alphabetical order; all rows share one
                ' province, so the last Provincia read is as good as any. Focus moves to the list
                ' so the user can pick with the arrow keys and Enter.
                While MyReaderComune.Read
                    ComuniTrovati2.Items.Add(MyReaderComune("Comune"))
                    ProvinciaTrovata2.Text = MyReaderComune("Provincia")
                    ComuneTrovato2.Visible = False
                    ProvinciaTrovata2.Visible = True
                    ComuniTrovati2.Visible = True
                    ComuniTrovati2.Focus()
                End While
            Else
                ' With exactly one row a single Read is enough; the comune and province are shown
                ' as labels instead of the list.
                MyReaderComune.Read()
                ComuneTrovato2.Text = MyReaderComune("Comune")
                ProvinciaTrovata2.Text = MyReaderComune("Provincia")
                ComuneTrovato2.Visible = True
                ProvinciaTrovata2.Visible = True
                CapTrovato2.Visible = True
                ComuniTrovati2.Visible = False

            End If
        Else
            ' No comune for this province: the result panel is closed and its texts are cleared.
            ChiudiCampiRiceraComuni2()
        End If
        ' The reader must be closed before the connection, and both must be closed before the next
        ' lookup opens the connection again.
        MyReaderComune.Close()

        ConnessioneDBCOMUNI.Close()
    End Sub
    '******************************************************************************************
    'Selezione capoluogo Cap da comune
    '******************************************************************************************
    Sub TrovaCapDaComune2()
        Dim MySQLComune As New OleDb.OleDbCommand
        Dim MyReaderComune As OleDb.OleDbDataReader
        Dim Conteggio As Integer

        ' Clears the result list even though this lookup only writes CapDestinazione.
        ComuniTrovati2.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()
        ' Only the CAP is read. If several comuni share the name, the first row returned wins.
        g_Comando = "Select Cap FROM Comuni where Comune = ? "
        MySQLComune.CommandText = g_Comando
        MySQLComune.Connection = ConnessioneDBCOMUNI
        MySQLComune.Parameters.AddWithValue("@Comune", ComuneDestinazione.Text)
        MyReaderComune = MySQLComune.ExecuteReader
        ' When no comune matches, CapDestinazione keeps whatever it already held.
        If MyReaderComune.HasRows Then
            MyReaderComune.Read()
            CapDestinazione.Text = MyReaderComune("Cap")
        End If

        MyReaderComune.Close()

        ConnessioneDBCOMUNI.Close()
    End Sub
    '******************************************************************************************
    'Selezione Prov comuni da CAp
    '******************************************************************************************
    Private Sub CapDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CapDestinazione.KeyUp
        ' The CAP search runs only while the comune box is empty, so editing the CAP after a
        ' comune has been chosen does not reopen the lookup.
        If ComuneDestinazione.Text = "" Then TrovaComuniDaCap2()
    End Sub

    '******************************************************************************************
    'Chiusura campi trovati riceca comuni
    '******************************************************************************************
    Sub ChiudiCampiRiceraComuni2()
        ComuneTrovato2.Visible = False
        ProvinciaTrovata2.Visible = False
        CapTrovato2.Visible = False
        ComuniTrovati2.Visible = False
        ' Clearing the texts as well as hiding the controls keeps stale results from being copied
        ' by a later Enter or double-click.
        ComuneTrovato2.Text = ""
        ProvinciaTrovata2.Text = ""
        CapTrovato2.Text = ""
        ComuniTrovati2.Text = ""
    End Sub


    '******************************************************************************************
    'Selezione comune da lista
    '******************************************************************************************
    Private Sub ComuniTrovati2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuniTrovati2.DoubleClick
        ' Without a selected item nothing is copied and the panel stays open.
        If ComuniTrovati2.SelectedItems.Count > 0 Then
            CapDestinazione.Text = CapTrovato2.Text
            ' Setting the text from code raises no KeyUp, so assigning the destination fields here
            ' does not start another lookup.
            ComuneDestinazione.Text = ComuniTrovati2.SelectedItem.ToString
            ProvinciaDestinazione.Text = ProvinciaTrovata2.Text

            ' The comune must already be in ComuneDestinazione here, because TrovaCapDaComune2
            ' queries by that box's text.
            If CapDestinazione.Text = "" Then TrovaCapDaComune2()
            ' The panel is closed only after its values have been copied, because closing clears
            ' CapTrovato2 and ProvinciaTrovata2.
            ChiudiCampiRiceraComuni2()
            StatoDestinazione.Focus()
        End If
    End Sub
    Private Sub ComuniTrovati2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComuniTrovati2.KeyPress
        ' The typed character is turned into its code so it can be compared with the form's key
        ' constants.
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Dim KeyCode As Integer

        ' When the character equals NumColArticolo, the selected comune is copied into the
        ' destination fields, as a double-click does.
        If KeyAscii = NumColArticolo Then 'Enter 13
            If ComuniTrovati2.SelectedItems.Count > 0 Then
                ' When the address has been typed all in capitals, the copied values are
                ' upper-cased to match. For example "VIA ROMA 1" gives an upper-case comune, while
                ' "Via Roma 1" keeps the casing stored in the table.
                If IndirizzoDestinazione.Text = UCase(IndirizzoDestinazione.Text) Then
                    CapDestinazione.Text = UCase(CapTrovato2.Text)
                    ComuneDestinazione.Text = UCase(ComuniTrovati2.SelectedItem.ToString)
                    ProvinciaDestinazione.Text = UCase(ProvinciaTrovata2.Text)
                Else
                    CapDestinazione.Text = CapTrovato2.Text
                    ComuneDestinazione.Text = ComuniTrovati2.SelectedItem.ToString
                    ProvinciaDestinazione.Text = ProvinciaTrovata2.Text
                End If
                If CapDestinazione.Text = "" Then TrovaCapDaComune2()
                ChiudiCampiRiceraComuni2()
                StatoDestinazione.Focus()
            Else
                ' Enter with nothing selected closes the panel and returns focus to the comune box
                ' for a new entry.
                ChiudiCampiRiceraComuni2()
                ComuneDestinazione.Focus()
            End If

        End If

        ' A character equal to NumColNumeroLotto also leaves the list: the panel closes and focus
        ' goes back to the comune box.
        If KeyAscii = NumColNumeroLotto Then 'Su 38
            ChiudiCampiRiceraComuni2()
            ComuneDestinazione.Focus()
        End If

        KeyCode = Convert.ToInt32(e.KeyChar)
        ' Only a character equal to NumColArticolo is suppressed; any other character goes on to
        ' the list's own handling.
        e.Handled = KeyCode = NumColArticolo
    End Sub

    '******************************************************************************************
    'Selezione comune da provincia
    '******************************************************************************************
    Private Sub ProvinciaDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProvinciaDestinazione.KeyUp
        ' The province search starts only when neither comune nor CAP has been entered, so it does
        ' not override a more specific entry.
        If ComuneDestinazione.Text = "" And CapDestinazione.Text = "" Then
            TrovaComuniDaProvincia2()
        End If
    End Sub
    '******************************************************************************************
    'Selezione nome comune da Cap
    '******************************************************************************************
    Sub TrovaComuneDaComune2()
        Dim MySQLComune As New OleDb.OleDbCommand
        Dim MyReaderComune As OleDb.OleDbDataReader
        Dim Conteggio As Integer

        ' Clears the list because this lookup shows its result only in the single-value labels.
        ComuniTrovati2.Items.Clear()

        ConnessioneDBCOMUNI.ConnectionString = g_StringaConnessioneDBCOMUNI
        ConnessioneDBCOMUNI.Open()
        ' The comune name must match exactly; the first matching row supplies CAP, name and
        ' province.
        g_Comando = "Select * FROM Comuni where Comune = ? "
        MySQLComune.CommandText = g_Comando
        MySQLComune.Connection = ConnessioneDBCOMUNI
        MySQLComune.Parameters.AddWithValue("@Comune", ComuneDestinazione.Text)
        MyReaderComune = MySQLComune.ExecuteReader
        If MyReaderComune.HasRows Then
            MyReaderComune.Read()
            CapTrovato2.Text = MyReaderComune("Cap")
            ComuneTrovato2.Text = MyReaderComune("Comune")
            ProvinciaTrovata2.Text = MyReaderComune("Provincia")
            ComuneTrovato2.Visible = True
            ProvinciaTrovata2.Visible = True
            CapTrovato2.Visible = True
            ComuniTrovati2.Visible = False
        Else
            ' An unknown name closes the panel and clears its texts, so the user gets no proposal.
            ChiudiCampiRiceraComuni2()
        End If
        MyReaderComune.Close()

        ConnessioneDBCOMUNI.Close()
    End Sub
    '******************************************************************************************
    'Selezione dati comune con Comune preciso
    '******************************************************************************************
    Private Sub ComuneDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComuneDestinazione.KeyUp
        ' The exact-name lookup runs on each key release, but only while province and CAP are both
        ' empty.
        If ProvinciaDestinazione.Text = "" And CapDestinazione.Text = "" Then
            TrovaComuneDaComune2()
        End If
    End Sub
    '******************************************************************************************
    'Carico codici delle banche
    '******************************************************************************************
    Public Sub CaricaCodiciBanche()
        Dim k As Integer
        Dim Posizione As Long
        Dim PosizioneSelezione As Long

        ' The caret position and selection length are saved because clearing the items can reset
        ' the editable text's selection; they are restored right after the clear.
        Posizione = CodiceBanca.SelectionStart
        PosizioneSelezione = CodiceBanca.SelectionLength

        CodiceBanca.Items.Clear()
        CodiceBanca.SelectionStart = Posizione
        CodiceBanca.SelectionLength = PosizioneSelezione

        ' Adds one entry per row of TabellaBanche in table order; only the code is listed, and the
        ' other bank fields are loaded when a code is chosen.
        For k = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1
            CodiceBanca.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(k).Item("Codice").ToString)
        Next

    End Sub
    '******************************************************************************************
    'Carico dati della banca dal codice
    '******************************************************************************************
    Public Sub CaricaDatiBancaDaCodice()
        Dim i As Integer

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1
            ' Codes are compared without regard to case, and the first match wins. On a match the
            ' box is rewritten with the code's stored casing and the other fields are filled; with
            ' no match every field keeps its value.
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i).Item("Codice").ToString) = UCase(ConvertiInStringa(CodiceBanca.Text)) Then
                CodiceBanca.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i).Item("Codice").ToString
                Banca.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i).Item("Banca").ToString
                Agenzia.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i).Item("Agenzia").ToString
                ' The IBAN goes through TogliSpaziDaIban before it is shown.
                Iban.Text = TogliSpaziDaIban(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i).Item("Iban").ToString)
                Bic.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(i).Item("Bic").ToString
                Exit For
            End If
        Next

    End Sub
    Private Sub CodiceBanca_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceBanca.KeyDown
        ' Backspace or Delete wipes the whole bank code and runs the lookup again, instead of
        ' editing a single character.
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            CodiceBanca.Text = ""
            CaricaDatiBancaDaCodice()
            If e.KeyCode <> Keys.Up And e.KeyCode <> Keys.Down Then
                ' Marking the key as handled stops the Backspace or Delete from also acting on the
                ' text that was just cleared.
                e.Handled = True
            End If
        End If
    End Sub
    Private Sub CodiceBanca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceBanca.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Dim KeyCode As Integer

        ' Enter moves focus to Banca, starting the chain Banca, Agenzia, Iban, Bic that the
        ' handlers below continue.
        If KeyAscii = NumColArticolo Then 'Enter 13
            Banca.Focus()
        End If
        e.Handled = True
        KeyCode = Convert.ToInt32(e.KeyChar)
        ' The final value of e.Handled comes from this line: only the NumColArticolo character is
        ' suppressed.
        e.Handled = KeyCode = NumColArticolo
    End Sub
    Private Sub CodiceBancaa_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceBanca.SelectedIndexChanged
        ' Picking a code from the dropdown fills the bank's name, branch, IBAN and BIC at once.
        CaricaDatiBancaDaCodice()
    End Sub
    Private Sub CancellaDatiBanca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaDatiBanca.Click
        PulisciCampiBanca()
    End Sub
    Private Sub CancellaDatiBancaCliente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancellaDatiBancaCliente.Click
        PulisciCampiBancaCliente()
    End Sub
    Private Sub Agenzia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Agenzia.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Dim KeyCode As Integer

        ' Enter goes on from Agenzia to Iban, and the Enter character itself is suppressed.
        If KeyAscii = NumColArticolo Then 'Enter 13
            Iban.Focus()
        End If
        KeyCode = Convert.ToInt32(e.KeyChar)
        e.Handled = KeyCode = NumColArticolo
    End Sub
    Private Sub Banca_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Banca.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Dim KeyCode As Integer

        ' Enter goes on from Banca to Agenzia.
        If KeyAscii = NumColArticolo Then 'Enter 13
            Agenzia.Focus()
        End If
        KeyCode = Convert.ToInt32(e.KeyChar)
        e.Handled = KeyCode = NumColArticolo
    End Sub
    Private Sub Iban_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Iban.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Dim KeyCode As Integer

        ' Enter goes on from Iban to Bic, the last field of the chain.
        If KeyAscii = NumColArticolo Then 'Enter 13
            Bic.Focus()
        End If
        KeyCode = Convert.ToInt32(e.KeyChar)
        e.Handled = KeyCode = NumColArticolo
    End Sub
    '******************************************************************************************
    'Carico dati della banca del cliente
    '******************************************************************************************
    Public Sub CaricaDatiBancaCliente()
        Dim i As Integer
        ' Builds a DataTable filter from the entry's index; Val turns non-numeric text into 0. For
        ' example "42" gives the filter "Indice = 42".
        Dim TrovatoIndice() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
        Dim Dr As DataRow
        If Not TrovatoIndice.Count = 0 Then
            ' Only the first matching row is used (Exit For). Its IBAN is trimmed before it is
            ' shown.
            For Each Dr In TrovatoIndice
                DescrizioneBancaCliente.Text = Dr("Banca").ToString
                AgenziaBancaCliente.Text = Dr("Agenzia").ToString
                IbanBancaCliente.Text = Trim(Dr("Iban").ToString)
                BicBancaCliente.Text = Dr("Bic").ToString
                NoteBancaCliente.Text = Dr("NoteBanca").ToString
                Exit For
            Next
        End If
    End Sub
    '******************************************************************************************
    'Carico dati della banca propria
    '******************************************************************************************
    Public Sub CaricaDatiBancaPropria()
        ' Stays False when the entry has no row or has a blank associated bank, so the fallbacks
        ' below can run.
        Dim CodiceBancaTrovato As Boolean = False
        Dim TrovatoIndice() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text))
        Dim Dr As DataRow

        If Not TrovatoIndice.Count = 0 Then
            For Each Dr In TrovatoIndice
                ' Only a non-blank associated bank code is applied, and it goes through the normal
                ' code lookup so that every bank field is filled.
                If Not Dr("CodiceBancaAssociata").ToString = "" Then
                    CodiceBanca.Text = Dr("CodiceBancaAssociata").ToString
                    CaricaDatiBancaDaCodice()
                    CodiceBancaTrovato = True
                End If
                ' The Exit For is outside the If, so only the first matching entry row is looked
                ' at.
                Exit For
            Next
        End If

        If CodiceBancaTrovato = False Then
            ' Fallback order: first the default bank code, then, if exactly one bank exists, that
            ' bank. With neither, the bank fields stay as PulisciCampiBanca left them.
            If Not g_CodiceBancaPredefinita = "" Then       'Carico eventuale codice della banca predefinita
                CodiceBanca.Text = g_CodiceBancaPredefinita
                CaricaDatiBancaDaCodice()
            ElseIf g_NumeroBanche = 1 Then      'Se il numero delle banche e' uno carico quella
                CodiceBanca.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(0).Item("Codice").ToString
                CaricaDatiBancaDaCodice()
            End If
        End If

    End Sub
    Public Sub CaricaDatiBancari()
        Dim MySQLBanca As New MySqlCommand

        ' Both bank sections and both tabs are reset first, so every call rebuilds the tabs from
        ' the current payment type alone.
        PulisciCampiBanca()
        PulisciCampiBancaCliente()

        Dim CodiceBanca As String = ""

        'Rimuovo la Banca se è già caricata
        TabControlVarie.TabPages.Remove(TabPageBanca)
        TabControlVarie.TabPages.Remove(TabPageBancaCliente)

        ' A supplier order paid by Bonifico gets no bank tabs at all: the method returns after the
        ' reset.
        If TipoPagamento.Text = "Bonifico" And TipoDocumento.Text = "Ordine a Fornitore" Then Exit Sub

        'Carico i dati nella scheda banca cliente
        If TipoPagamento.Text = "Riba" Or ScadenzeManuali.Checked = True Then
            ' The Contains checks stop a tab from being inserted twice when both this branch and
            ' the Bonifico branch below run.
            If TabControlVarie.TabPages.Contains(TabPageBanca) = False Then TabControlVarie.TabPages.Insert(1, TabPageBanca)    'Carico i dati della banca
            If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = False Then TabControlVarie.TabPages.Insert(2, TabPageBancaCliente)    'Carico i dati della banca
            CaricaDatiBancaPropria()
            CaricaDatiBancaCliente()
        End If

        ' Example: Bonifico with manual due dates and CreaDebito unchecked. The block above
        ' inserts both tabs, and this block then removes the customer tab and loads the own bank
        ' again.
        If TipoPagamento.Text = "Bonifico" Then
            If TabControlVarie.TabPages.Contains(TabPageBanca) = False Then TabControlVarie.TabPages.Insert(1, TabPageBanca)
            ' With CreaDebito checked, Bonifico shows the customer's bank; otherwise it shows the
            ' own bank.
            If CreaDebito.Checked = True Then
                If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = False Then TabControlVarie.TabPages.Insert(2, TabPageBancaCliente)    'Carico i dati della banca
                CaricaDatiBancaCliente()
            Else
                If TabControlVarie.TabPages.Contains(TabPageBancaCliente) = True Then TabControlVarie.TabPages.Remove(TabPageBancaCliente)
                CaricaDatiBancaPropria()
            End If
        End If
    End Sub

    Private Sub InserisciBanca_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciBanca.Click
        Dim I As Integer

        For I = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1
            ' The flag is compared as text, so only a stored value whose string form is exactly
            ' "1" marks the default bank; the first such row is loaded.
            If DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(I).Item("Predefinita").ToString = "1" Then
                CodiceBanca.Text = DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(I).Item("Codice").ToString
                CaricaDatiBancaDaCodice()
                Exit For
            End If
        Next

    End Sub
    Public Sub CaricaPagamenti()
        Dim k As Integer
        Dim i As Integer
        Dim J As Integer
        Dim TrovatoNR() As DataRow
        Dim Dr As DataRow
        Dim TrovatoMP() As DataRow

        ' Both payment combos start with an empty item so the user can choose no payment.
        Pagamento.Text = ""
        Pagamento.Items.Clear()
        CodicePagamento.Text = ""
        Pagamento.Items.Add("")

        ' The main payment combo lists every payment description in table order.
        For k = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            Pagamento.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(k).Item("Descrizione").ToString)
        Next

        DescrizionePagamentoScadenza.Text = ""
        DescrizionePagamentoScadenza.Items.Clear()
        CodicePagamentoScadenza.Text = ""
        DescrizionePagamentoScadenza.Items.Add("")

        ' Only payments with a single installment and zero months before the first one are listed
        ' for due dates, sorted by code.
        TrovatoNR = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Select("NumeroRate = 1 and MesiPrimaRata = 0", "Codice")
        If Not TrovatoNR.Count = 0 Then
            For Each Dr In TrovatoNR
                DescrizionePagamentoScadenza.Items.Add(Dr("Descrizione"))
            Next
        End If

    End Sub

    '******************************************************************************************
    'Carico il codice del pagamento
    '******************************************************************************************
    Public Sub CaricaCodicePagamento()
        Dim i As Integer

        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            ' Descriptions are compared without regard to case, and the first match sets the code.
            ' With no match, CodicePagamento keeps its previous value, unlike the due-date version
            ' below.
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i).Item("Descrizione").ToString) = UCase(ConvertiInStringa(Pagamento.Text)) Then
                CodicePagamento.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i).Item("Codice").ToString
                Exit For
            End If
        Next

    End Sub

    Public Sub CaricaCodicePagamentoScadenza()
        Dim i As Integer

        ' The due-date code is cleared first, so a description with no match leaves it empty.
        CodicePagamentoScadenza.Text = ""
        For i = 0 To DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows.Count - 1
            If UCase(DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i).Item("Descrizione").ToString) = UCase(ConvertiInStringa(DescrizionePagamentoScadenza.Text)) Then
                CodicePagamentoScadenza.Text = DataSetGenericoDiAppoggio.Tables("TabellaPagamenti").Rows(i).Item("Codice").ToString
                Exit For
            End If
        Next
    End Sub

    Private Sub LabelDescrizioneSpeseIncasso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDescrizioneSpeseIncasso.Click
        ' The label is a placeholder drawn over the box: clicking it hides it and gives focus to
        ' the real field.
        LabelDescrizioneSpeseIncasso.Visible = False
        DescrizioneSpeseIncasso.Focus()
    End Sub
    Private Sub DescrizioneSpeseIncasso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneSpeseIncasso.GotFocus
        LabelDescrizioneSpeseIncasso.Visible = False
        ' Existing text is selected on entry so typing replaces it.
        If Not DescrizioneSpeseIncasso.Text = "" Then DescrizioneSpeseIncasso.SelectAll()
    End Sub
    Private Sub DescrizioneSpeseIncasso_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DescrizioneSpeseIncasso.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Dim KeyCode As Integer

        ' Enter moves on to the VAT code of the collection fees.
        If KeyAscii = NumColArticolo Then 'Enter 13
            e.Handled = True
            CodiceIvaSpeseIncasso.Focus()
        End If
        KeyCode = Convert.ToInt32(e.KeyChar)
        e.Handled = KeyCode = NumColArticolo
    End Sub

    Private Sub DescrizioneSpeseIncasso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneSpeseIncasso.LostFocus
        ' On leaving, the placeholder comes back only if the box is empty; ColoraSpeseIncasso then
        ' runs for the fee fields.
        If DescrizioneSpeseIncasso.Text = "" Then
            LabelDescrizioneSpeseIncasso.Visible = True
        Else
            LabelDescrizioneSpeseIncasso.Visible = False
        End If
        ColoraSpeseIncasso()
    End Sub
    Private Sub DescrizioneSpeseIncasso_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DescrizioneSpeseIncasso.TextChanged
        Modificato = True
        ' The Focused check keeps the placeholder hidden while the user deletes text inside the
        ' box.
        If DescrizioneSpeseIncasso.Text = "" And DescrizioneSpeseIncasso.Focused = False Then
            LabelDescrizioneSpeseIncasso.Visible = True
        Else
            LabelDescrizioneSpeseIncasso.Visible = False
        End If
    End Sub
    Private Sub LabelImportoSpeseIncasso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelImportoSpeseIncasso.Click
        LabelImportoSpeseIncasso.Visible = False
        ImportoSpeseIncasso.Focus()
    End Sub
    Private Sub ImportoSpeseIncasso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoSpeseIncasso.GotFocus
        LabelImportoSpeseIncasso.Visible = False
        If Not ImportoSpeseIncasso.Text = "" Then ImportoSpeseIncasso.SelectAll()
    End Sub
    Private Sub ImportoSpeseIncasso_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ImportoSpeseIncasso.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))
        Dim KeyCode As Integer

        ' A typed period (code 46) is replaced by a comma, the decimal separator this field
        ' expects.
        If KeyAscii = 46 Then e.KeyChar = ","

        If KeyAscii = NumColArticolo Then 'Enter 13
            e.Handled = True
        End If

        ' The code is read again after the replacement, so a converted period counts as a comma
        ' here.
        KeyCode = Convert.ToInt32(e.KeyChar)
        e.Handled = KeyCode = NumColArticolo
    End Sub

    Private Sub ImportoSpeseIncasso_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ImportoSpeseIncasso.KeyUp
        ' The totals are recalculated on every key release, so they follow the amount while it is
        ' typed.
        CalcolaTotali()
    End Sub

    Private Sub ImportoSpeseIncasso_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoSpeseIncasso.LostFocus
        ' A non-zero amount is reformatted with g_DecimaliValuta decimals; for example, with 2
        ' decimals 12.5 is shown as 12.50. An amount that converts to zero empties the box and
        ' shows the placeholder again.
        If Not ConvertiInNumero(ImportoSpeseIncasso.Text) = 0 Then
            ImportoSpeseIncasso.Text = FormatNumber(ConvertiInNumero(ImportoSpeseIncasso.Text), g_DecimaliValuta)
            LabelImportoSpeseIncasso.Visible = False
        Else
            ImportoSpeseIncasso.Text = ""
            LabelImportoSpeseIncasso.Visible = True
        End If
        ColoraSpeseIncasso()
    End Sub
    Private Sub ImportoSpeseIncasso_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportoSpeseIncasso.TextChanged
        Modificato = True
        ' The placeholder is also kept hidden while the amount box itself is hidden.
        If ImportoSpeseIncasso.Text = "" And ImportoSpeseIncasso.Focused = False And ImportoSpeseIncasso.Visible = True Then
            LabelImportoSpeseIncasso.Visible = True
        Else
            LabelImportoSpeseIncasso.Visible = False
        End If
    End Sub
    Private Sub ResetCampiSpeseIncasso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetCampiSpeseIncasso.Click
        DescrizioneSpeseIncasso.Text = ""
        ImportoSpeseIncasso.Text = ""
        CodiceIvaSpeseIncasso.Text = ""

        ' Backgrounds are reset to white together with the texts, then the totals are recalculated
        ' without the fees.
        DescrizioneSpeseIncasso.BackColor = Color.White
        ImportoSpeseIncasso.BackColor = Color.White
        CodiceIvaSpeseIncasso.BackColor = Color.White

        CalcolaTotali()

    End Sub

    Private Sub LabelSelezionaAgente_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSelezionaAgente.Click
        ' Same placeholder pattern as the fee fields: the label hides when clicked and focus moves
        ' to the agent field.
        LabelSelezionaAgente.Visible = False
        Agente.Focus()
    End Sub
    Private Sub Agente_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Agente.GotFocus
        LabelSelezionaAgente.Visible = False
    End Sub
    Private Sub Agente_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Agente.LostFocus
        If Agente.Text = "" Then
            LabelSelezionaAgente.Visible = True
        Else
            LabelSelezionaAgente.Visible = False
        End If

    End Sub
    Private Sub Agente_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Agente.TextChanged
        Modificato = True
        If Agente.Text = "" And Agente.Focused = False Then
            LabelSelezionaAgente.Visible = True
        Else
            LabelSelezionaAgente.Visible = False
        End If
    End Sub
    Private Sub Agente_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Agente.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        ' Backspace clears the agent; every other character is swallowed, so no agent name can be
        ' typed in.
        If KeyAscii = 8 Then    'Tasto Backspace
            Agente.Text = ""
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub Agente_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Agente.KeyDown
        ' Every key except Up and Down is marked handled, so the arrow keys stay available to move
        ' through the agents.
        If Not e.KeyCode = Keys.Down And Not e.KeyCode = Keys.Up Then e.Handled = True
    End Sub
    Private Sub LabelCodiceIvaSpeseIncasso_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCodiceIvaSpeseIncasso.Click
        ' Placeholder for the VAT code of the fees, shown and hidden like the other fee fields.
        LabelCodiceIvaSpeseIncasso.Visible = False
        CodiceIvaSpeseIncasso.Focus()
    End Sub
    Private Sub CodiceIvaSpeseIncasso_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceIvaSpeseIncasso.GotFocus
        LabelCodiceIvaSpeseIncasso.Visible = False
        ' Existing text is selected on entry so a new code replaces it.
        If Not CodiceIvaSpeseIncasso.Text = "" Then CodiceIvaSpeseIncasso.SelectAll()
    End Sub



End Class
