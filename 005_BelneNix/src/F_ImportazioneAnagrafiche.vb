Imports System.IO
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

''' <summary>
''' Opzioni > Utility > Importazione Clienti / Fornitori / Articoli. An Excel sheet is read as
''' F_ImportaDaXML reads one (Jet, Excel 8.0, first row = column names); each sheet column is
''' assigned a BelneNix field, and the assignment can be kept under a name in
''' TabellaConfigurazioniImportazioniAnagrafiche (TipoImportazione, NomeConfigurazione,
''' NumeroColonna = sheet column 1, 2..., ValoreColonna = field). Every sheet row with a new code
''' becomes a customer/supplier or an article, written with the same columns and defaults as a
''' new record of F_Documenti.CreaSchedaAnagrafica / F_SchedaArticolo.
''' </summary>
Public Class F_ImportazioneAnagrafiche

    ''' <summary>
    ''' Fields a sheet column can fill for customers and suppliers. InserisciAnagrafica stores a
    ''' field only because its name also appears in ColonneAnagrafica, so every entry here must
    ''' match one of those column names exactly.
    ''' </summary>
    ReadOnly CampiClientiFornitori() As String = {"Codice", "RagioneSociale", "Cognome", "Nome", "Indirizzo", "Cap", "Comune", "Provincia", "Stato", "PartitaIva", "CodiceFiscale", "TelefonoCasa", "TelefonoUfficio", "CellularePrivato", "CellulareUfficio", "Fax", "Email1", "PEC", "SitoWeb1", "Iban", "Note"}
    ''' <summary>
    ''' Fields for articles; InserisciArticolo reads each of them by name through ValoreCampo, and
    ''' DimensionaGrigliaAssociazioni matches them against the sheet's headers.
    ''' </summary>
    ReadOnly CampiArticoli() As String = {"Codice", "Descrizione", "UM", "CodiceIva", "PrezzoAcquisto", "PrezzoVendita1", "PrezzoVendita2", "PrezzoVendita3", "PrezzoVendita4", "PrezzoVendita5", "ScortaMinima", "Note"}

    ''' <summary>
    ''' The columns of TabellaAnagrafiche written for a new record, with the value
    ''' F_Documenti.CreaSchedaAnagrafica gives a field that is not filled.
    ''' </summary>
    ReadOnly ColonneAnagrafica() As String = {"Attiva", "Cliente", "Fornitore", "Vettore", "Codice", "RagioneSociale", "Cognome", "Nome", "Indirizzo", "Cap", "Comune", "Provincia", "PartitaIva", "CodiceFiscale", "Altro", "NumeroIscrizioneAlbo", "NumeroRea", "Stato", "DataNascita", "LuogoNascita", "StatoNascita", "RiferimentoPersona", "TelefonoCasa", "TelefonoUfficio", "CellularePrivato", "CellulareUfficio", "Fax", "Email1", "PredefinitoEmail1", "Email2", "PredefinitoEmail2", "SitoWeb1", "PredefinitoSitoWeb1", "SitoWeb2", "PredefinitoSitoWeb2", "Note", "Maschio", "Femmina", "ImmagineAnagrafica", "Campo1", "Campo2", "Campo3", "Campo4", "Campo5", "Campo6", "Campo7", "Campo8", "Campo9", "Banca", "Agenzia", "Iban", "Bic", "NoteBanca", "CodiceBancaAssociata", "CodicePagamento", "Pagamento", "Listino", "Sconto1", "Sconto2", "CodiceIva", "CodiceAgente", "Agente", "OrdinamentoNumerico", "ImportoFido", "NoteFido", "BloccaSuperamentoFido", "BloccaSuperamentoFidoSoloSeAmministratore", "AziendaPrivata", "UtentePrivato", "PubblicaAmministrazione", "CodiceUfficio", "PEC"}
    ReadOnly DefaultAnagrafica() As String = {"1", "0", "0", "0", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "NULL", "''", "''", "''", "''", "''", "''", "''", "''", "''", "1", "''", "0", "''", "1", "''", "0", "''", "0", "0", "0", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "''", "0", "0", "''", "''", "''", "0", "null", "''", "0", "0", "1", "0", "0", "'0000000'", "''"}

    Private Sub F_ImportazioneAnagrafiche_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Importazione Clienti / Fornitori / Articoli"

        GrigliaAnteprimaExcel.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAnteprimaExcel.DefaultCellStyle.ForeColor = Color.Black
        GrigliaAnteprimaExcel.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaAnteprimaExcel.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        GrigliaAssociazioni.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaAssociazioni.DefaultCellStyle.ForeColor = Color.Black

        ' With no type chosen yet, the customer/supplier type is set so that
        ' PreparaTipoImportazione has a field list to build the combo column from.
        If TipoImportazione.Text = "" Then TipoImportazione.Text = "Clienti / Fornitori"
        PreparaTipoImportazione()
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The fields offered and the saved configurations depend on the type, so both are rebuilt.
    ''' </summary>
    Private Sub TipoImportazione_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TipoImportazione.SelectedIndexChanged
        PreparaTipoImportazione()
    End Sub

    Sub PreparaTipoImportazione()
        ' The group box is shown only for customers/suppliers; Importa_Click reads
        ' ImportaComeClienti and ImportaComeFornitori only for that type.
        GroupBoxTipoAnagrafica.Visible = (TipoImportazione.Text = "Clienti / Fornitori")
        ' The order matters: the assignment combos are rebuilt with the new type's fields first,
        ' then the configuration list is reloaded, which also clears the chosen name so a
        ' configuration of the other type is not applied.
        DimensionaGrigliaAssociazioni()
        CaricaConfigurazioni()
    End Sub

    ''' <summary>
    ''' Any type other than "Articoli" gets the customer/supplier fields. The result feeds the combo
    ''' items, the header matching and the filter in ApplicaConfigurazione.
    ''' </summary>
    Function CampiImportabili() As String()
        If TipoImportazione.Text = "Articoli" Then
            Return CampiArticoli
        Else
            Return CampiClientiFornitori
        End If
    End Function

#Region "File Excel e anteprima"

    Private Sub SelezionaFile_Click(sender As System.Object, e As System.EventArgs) Handles SelezionaFile.Click
        ' Only .xls files are offered, since the connection strings below use the Jet provider
        ' with Excel 8.0.
        OpenFileDialog1.Filter = "File Excel (*.xls)|*.xls"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Title = "Seleziona file Excel ..."
        OpenFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            FileDaImportare.Text = OpenFileDialog1.FileName
            CaricaNomiFogli()
            ' With a single sheet it is selected at once, which fills the preview.
            If NomeFoglio.Items.Count = 1 Then NomeFoglio.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Opens the workbook only to read its schema table, in which each sheet appears as one row of
    ''' type TABLE, and fills NomeFoglio from it; any error is skipped line by line.
    ''' </summary>
    Sub CaricaNomiFogli()
        On Error Resume Next

        Dim MyConnect As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & FileDaImportare.Text & " '; Extended Properties=Excel 8.0;")
        MyConnect.Open()
        ' The restriction array is catalog, schema, table name, table type; only the type is
        ' given, so every sheet comes back.
        Dim MyDataTable As DataTable = MyConnect.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
        MyConnect.Close()

        Dim TMP As String
        NomeFoglio.Items.Clear()
        For CicloFogli As Integer = 0 To MyDataTable.Rows.Count - 1
            ' Jet names each sheet with a trailing "$", which is left out of the list.
            TMP = MyDataTable.Rows(CicloFogli)("TABLE_NAME").ToString
            ' For example "Foglio1$" is listed as "Foglio1"; AggiornaGrigliaExcel adds the "$"
            ' back when it queries the sheet.
            NomeFoglio.Items.Add(Mid(TMP, 1, TMP.Length - 1))
        Next
        ' With no sheets found the combo is disabled, so no preview can be requested.
        NomeFoglio.Enabled = (NomeFoglio.Items.Count > 0)

        On Error GoTo 0
    End Sub

    Private Sub NomeFoglio_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles NomeFoglio.SelectedIndexChanged
        AggiornaGrigliaExcel()
    End Sub

    Sub AggiornaGrigliaExcel()
        ' Any failure below jumps to L0, which restores the cursor, reports the error and closes
        ' the connection if it was created.
        On Error GoTo L0

        Dim MyConnect As OleDbConnection = Nothing

        Cursor = Cursors.WaitCursor
        ' The preview is emptied before loading, so an earlier sheet's columns never stay behind;
        ' the early exit below relies on this to leave an empty assignment grid.
        GrigliaAnteprimaExcel.Visible = False
        GrigliaAnteprimaExcel.DataSource = Nothing
        GrigliaAnteprimaExcel.RowCount = 1
        GrigliaAnteprimaExcel.CurrentCell = Nothing
        GrigliaAnteprimaExcel.ColumnCount = 0
        GrigliaAnteprimaExcel.Refresh()

        ' Without an existing file and a sheet name, the preview stays empty and the assignment
        ' grid is rebuilt with no rows, so Importa_Click and SalvaConfigurazione_Click refuse to
        ' run.
        If Not File.Exists(FileDaImportare.Text) Or NomeFoglio.Text = "" Then
            GrigliaAnteprimaExcel.Visible = True
            DimensionaGrigliaAssociazioni()
            Cursor = Cursors.Default
            Exit Sub
        End If

        MyConnect = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0; Data Source='" & FileDaImportare.Text & " '; Extended Properties=Excel 8.0;")
        ' Jet addresses a worksheet as [Name$], so the "$" removed in CaricaNomiFogli is appended
        ' again.
        Dim da As New OleDbDataAdapter("select * from [" & NomeFoglio.Text & "$]", MyConnect)
        Dim ds As New DataSet
        da.Fill(ds)
        GrigliaAnteprimaExcel.DataSource = ds.Tables(0).DefaultView
        MyConnect.Close()

        GrigliaAnteprimaExcel.Visible = True
        For ColonnaCorrente As Integer = 0 To GrigliaAnteprimaExcel.ColumnCount - 1
            GrigliaAnteprimaExcel.Columns(ColonnaCorrente).SortMode = DataGridViewColumnSortMode.NotSortable
            ' Every column gets a fixed width of 95 except the last one, which keeps the width it
            ' was given.
            If ColonnaCorrente <> GrigliaAnteprimaExcel.ColumnCount - 1 Then
                GrigliaAnteprimaExcel.Columns(ColonnaCorrente).Width = 95
            End If
        Next
        ' Empty rows are removed before counting, so the label, the confirmation in Importa_Click
        ' and the progress bar all count only rows that hold data.
        EliminaRigheVuote()

        ' The assignments are rebuilt only now, because they need one row per column of the sheet
        ' just loaded.
        DimensionaGrigliaAssociazioni()
        ' A configuration already chosen is applied to the new sheet's columns.
        If NomeConfigurazione.Text <> "" Then ApplicaConfigurazione()

        GrigliaAnteprimaExcel.ClearSelection()
        LabelTotaleRighe.Text = "Righe da importare: " & GrigliaAnteprimaExcel.RowCount
        Cursor = Cursors.Default

        Exit Sub
L0:
        Cursor = Cursors.Default
        MsgBox("Errore in apertura file!", MsgBoxStyle.Critical)
        If MyConnect IsNot Nothing Then MyConnect.Close()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Rows are visited bottom-up so that removing one doesn't shift the ones still to be checked.
    ''' A row is removed only when every cell is empty.
    ''' </summary>
    Sub EliminaRigheVuote()
        On Error Resume Next

        Dim TestoVuoto As String = ""

        If GrigliaAnteprimaExcel.Rows.Count > 0 Then
            For CicloRiga As Integer = GrigliaAnteprimaExcel.RowCount - 1 To 0 Step -1
                For CicloColonna As Integer = 0 To GrigliaAnteprimaExcel.ColumnCount - 1
                    ' Every cell's text is joined, e.g. "", " " and "" give " ", which trims to ""
                    ' and marks the row as empty; TestoVuoto is reset after each row.
                    TestoVuoto = TestoVuoto & GrigliaAnteprimaExcel.Rows(CicloRiga).Cells(CicloColonna).FormattedValue
                Next

                If Trim(TestoVuoto) = "" Then
                    GrigliaAnteprimaExcel.Rows.Remove(GrigliaAnteprimaExcel.Rows(CicloRiga))
                End If
                TestoVuoto = ""
            Next
        End If

        On Error GoTo 0
    End Sub

#End Region

#Region "Associazione colonne / campi"

    ''' <summary>
    ''' One row per sheet column: 0 its number (1, 2...), 1 its name, 2 the field it fills.
    ''' </summary>
    Sub DimensionaGrigliaAssociazioni()
        ' Columns are recreated as well as rows, so the combo items always match the current
        ' import type.
        GrigliaAssociazioni.Rows.Clear()
        GrigliaAssociazioni.Columns.Clear()

        Dim ColonnaNumero As New DataGridViewTextBoxColumn
        ColonnaNumero.HeaderText = "N°"
        ColonnaNumero.Width = 35
        ColonnaNumero.ReadOnly = True
        ColonnaNumero.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim ColonnaFile As New DataGridViewTextBoxColumn
        ColonnaFile.HeaderText = "Colonna file"
        ColonnaFile.Width = 125
        ColonnaFile.ReadOnly = True

        Dim ColonnaCampo As New DataGridViewComboBoxColumn
        ColonnaCampo.HeaderText = "Campo " & g_NomeSoftware
        ' The empty item comes first so a sheet column can be left unassigned; the combo cell
        ' accepts only values in its Items, and "" is the value used everywhere for "no field".
        ColonnaCampo.Items.Add("")
        For Each Campo As String In CampiImportabili()
            ColonnaCampo.Items.Add(Campo)
        Next
        ColonnaCampo.DefaultCellStyle.BackColor = Color.LightYellow
        ColonnaCampo.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        GrigliaAssociazioni.Columns.Insert(0, ColonnaNumero)
        GrigliaAssociazioni.Columns.Insert(1, ColonnaFile)
        GrigliaAssociazioni.Columns.Insert(2, ColonnaCampo)

        For j As Integer = 0 To GrigliaAssociazioni.ColumnCount - 1
            GrigliaAssociazioni.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        For ContatoreColonna As Integer = 0 To GrigliaAnteprimaExcel.ColumnCount - 1
            ' Row index equals preview column index, which is the match ColonnaDelCampo relies on;
            ' column 0 shows it 1-based, the same numbering SalvaConfigurazione_Click stores.
            GrigliaAssociazioni.Rows.Add(ContatoreColonna + 1, GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText, "")
            ' A sheet column named like a field is assigned to it at once.
            For Each Campo As String In CampiImportabili()
                ' Headers are trimmed and compared without case, so a header " codice " is
                ' assigned to "Codice".
                If UCase(Trim(GrigliaAnteprimaExcel.Columns(ContatoreColonna).HeaderText)) = UCase(Campo) Then
                    GrigliaAssociazioni.Rows(ContatoreColonna).Cells(2).Value = Campo
                End If
            Next
        Next

        GrigliaAssociazioni.ClearSelection()
    End Sub

    ''' <summary>
    ''' The preview column assigned to Campo, or -1 when no sheet column fills it.
    ''' </summary>
    Function ColonnaDelCampo(ByVal Campo As String) As Integer
        ' Returns the first row whose field is Campo; CellValueChanged keeps each field on at most
        ' one row, so the first match is the only one.
        ColonnaDelCampo = -1
        For I As Integer = 0 To GrigliaAssociazioni.RowCount - 1
            If CStr(GrigliaAssociazioni.Rows(I).Cells(2).Value & "") = Campo Then
                ColonnaDelCampo = I
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Riga is a preview row. An unassigned field and an empty cell both give "", so callers treat
    ''' them alike, e.g. a Note column that is not assigned stores an empty note.
    ''' </summary>
    Function ValoreCampo(ByVal Riga As Integer, ByVal Campo As String) As String
        Dim Colonna As Integer = ColonnaDelCampo(Campo)
        If Colonna < 0 Then Return ""
        Return Trim(GrigliaAnteprimaExcel.Rows(Riga).Cells(Colonna).FormattedValue & "")
    End Function

    Private Sub GrigliaAssociazioni_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles GrigliaAssociazioni.CurrentCellDirtyStateChanged
        ' The field chosen in the list is kept at once, not only when the cell is left.
        If GrigliaAssociazioni.IsCurrentCellDirty Then GrigliaAssociazioni.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub GrigliaAssociazioni_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaAssociazioni.CellValueChanged
        ' A field is filled by one sheet column only: choosing it here frees the other row.
        If e.ColumnIndex <> 2 Or e.RowIndex < 0 Then Exit Sub
        Dim Campo As String = CStr(GrigliaAssociazioni.Rows(e.RowIndex).Cells(2).Value & "")
        If Campo = "" Then Exit Sub
        For I As Integer = 0 To GrigliaAssociazioni.RowCount - 1
            If I <> e.RowIndex And CStr(GrigliaAssociazioni.Rows(I).Cells(2).Value & "") = Campo Then
                ' Setting "" here raises CellValueChanged again for row I, which stops at the
                ' empty-field check, so the clearing does not repeat.
                GrigliaAssociazioni.Rows(I).Cells(2).Value = ""
            End If
        Next
    End Sub

#End Region

#Region "Configurazioni salvate"

    Sub CaricaConfigurazioni()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        NomeConfigurazione.Items.Clear()
        NomeConfigurazione.Text = ""

        ' A configuration is stored as one row per assigned column, so GROUP BY lists each name
        ' once.
        Comando.CommandText = "Select NomeConfigurazione From TabellaConfigurazioniImportazioniAnagrafiche Where TipoImportazione = @TipoImportazione GROUP BY NomeConfigurazione ORDER BY NomeConfigurazione"
        Comando.Parameters.AddWithValue("@TipoImportazione", TipoImportazione.Text)
        Comando.Connection = ConnessioneDB
        ' The reader is closed right after the loop; a MySQL connection allows only one open
        ' reader, and ConnessioneDB is shared with every other command.
        Lettore = Comando.ExecuteReader
        Do While Lettore.Read()
            If Lettore("NomeConfigurazione").ToString <> "" Then NomeConfigurazione.Items.Add(Lettore("NomeConfigurazione").ToString)
        Loop
        Lettore.Close()
    End Sub

    Private Sub NomeConfigurazione_SelectedIndexChanged(sender As Object, e As EventArgs) Handles NomeConfigurazione.SelectedIndexChanged
        ApplicaConfigurazione()
    End Sub

    ''' <summary>
    ''' Sheet columns the configuration does not name are left without a field.
    ''' </summary>
    Sub ApplicaConfigurazione()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim Riga As Integer

        ' Every assignment is cleared first, including any made by header matching, so only the
        ' configuration's columns end up assigned.
        For I As Integer = 0 To GrigliaAssociazioni.RowCount - 1
            GrigliaAssociazioni.Rows(I).Cells(2).Value = ""
        Next

        Comando.CommandText = "Select NumeroColonna, ValoreColonna From TabellaConfigurazioniImportazioniAnagrafiche Where TipoImportazione = @TipoImportazione and NomeConfigurazione = @NomeConfigurazione"
        Comando.Parameters.AddWithValue("@TipoImportazione", TipoImportazione.Text)
        Comando.Parameters.AddWithValue("@NomeConfigurazione", NomeConfigurazione.Text)
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        Do While Lettore.Read()
            ' NumeroColonna is 1-based, so 3 becomes row 2; a non-numeric value gives -1 and is
            ' skipped below.
            Riga = Val(Lettore("NumeroColonna").ToString) - 1
            ' Only a field this type offers is set; the combo cell accepts nothing else.
            If Riga >= 0 And Riga < GrigliaAssociazioni.RowCount And Array.IndexOf(CampiImportabili(), Lettore("ValoreColonna").ToString) >= 0 Then
                GrigliaAssociazioni.Rows(Riga).Cells(2).Value = Lettore("ValoreColonna").ToString
            End If
        Loop
        Lettore.Close()
    End Sub

    Private Sub SalvaConfigurazione_Click(sender As System.Object, e As System.EventArgs) Handles SalvaConfigurazione.Click
        Dim Comando As New MySqlCommand

        If Trim(NomeConfigurazione.Text) = "" Then
            MsgBox("Attenzione inserire il nome della configurazione!", MsgBoxStyle.Critical)
            NomeConfigurazione.Focus()
            Exit Sub
        End If

        If GrigliaAssociazioni.RowCount = 0 Then
            MsgBox("Attenzione selezionare prima il file da importare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' The trimmed name is compared with the listed ones; only an existing name asks for
        ' confirmation before it is overwritten.
        If NomeConfigurazione.Items.Contains(Trim(NomeConfigurazione.Text)) Then
            If MsgBox("Attenzione sostituire la configurazione """ & Trim(NomeConfigurazione.Text) & """?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub
        End If

        ' The configuration is written whole: its old rows go, one row per assigned column comes.
        g_Comando = "DELETE FROM TabellaConfigurazioniImportazioniAnagrafiche WHERE TipoImportazione = @TipoImportazione and NomeConfigurazione = @NomeConfigurazione; "
        For I As Integer = 0 To GrigliaAssociazioni.RowCount - 1
            If CStr(GrigliaAssociazioni.Rows(I).Cells(2).Value & "") <> "" Then
                ' The DELETE and the INSERTs go out as one command text in a single
                ' ExecuteNonQuery. Columns without a field are not stored, which matches
                ' ApplicaConfigurazione clearing every row before it applies a configuration.
                g_Comando = g_Comando & "INSERT INTO TabellaConfigurazioniImportazioniAnagrafiche (TipoImportazione, NomeConfigurazione, NumeroColonna, ValoreColonna) VALUES (@TipoImportazione, @NomeConfigurazione, " & (I + 1) & ", '" & ConvertiInStringa(GrigliaAssociazioni.Rows(I).Cells(2).Value) & "'); "
            End If
        Next
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@TipoImportazione", TipoImportazione.Text)
        ' The same trimmed name is used for the DELETE and for every INSERT, so saving a name
        ' typed with spaces replaces the stored one.
        Comando.Parameters.AddWithValue("@NomeConfigurazione", Trim(NomeConfigurazione.Text))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' CaricaConfigurazioni clears the name box, so the saved name is kept and put back
        ' afterwards.
        Dim NomeSalvato As String = Trim(NomeConfigurazione.Text)
        CaricaConfigurazioni()
        NomeConfigurazione.Text = NomeSalvato

        F_MsgBox.Show()
    End Sub

    Private Sub CancellaConfigurazione_Click(sender As System.Object, e As System.EventArgs) Handles CancellaConfigurazione.Click
        Dim Comando As New MySqlCommand

        ' Only a name that exactly matches a listed configuration can be deleted; free text typed
        ' in the box is refused.
        If Not NomeConfigurazione.Items.Contains(NomeConfigurazione.Text) Then
            MsgBox("Attenzione selezionare la configurazione da cancellare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If MsgBox("Attenzione cancellare la configurazione """ & NomeConfigurazione.Text & """?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Comando.CommandText = "DELETE FROM TabellaConfigurazioniImportazioniAnagrafiche WHERE TipoImportazione = @TipoImportazione and NomeConfigurazione = @NomeConfigurazione"
        Comando.Parameters.AddWithValue("@TipoImportazione", TipoImportazione.Text)
        Comando.Parameters.AddWithValue("@NomeConfigurazione", NomeConfigurazione.Text)
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Reloading drops the deleted name from the list and clears the name box.
        CaricaConfigurazioni()
    End Sub

#End Region

#Region "Importazione"

    Private Sub Importa_Click(sender As System.Object, e As System.EventArgs) Handles Importa.Click
        Dim Inserite As Integer = 0
        Dim GiaPresenti As Integer = 0
        Dim Scartate As Integer = 0
        Dim Codice As String

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If GrigliaAnteprimaExcel.RowCount = 0 Then
            MsgBox("Attenzione nessuna riga da importare, selezionare il file ed il foglio!", MsgBoxStyle.Critical)
            FileDaImportare.Focus()
            Exit Sub
        End If

        ' Codice is required for both types; Descrizione for articles, and RagioneSociale plus at
        ' least one of customer or supplier for the other type, are checked next.
        If ColonnaDelCampo("Codice") < 0 Then
            MsgBox("Attenzione associare una colonna del file al campo ""Codice""!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If TipoImportazione.Text = "Articoli" Then
            If ColonnaDelCampo("Descrizione") < 0 Then
                MsgBox("Attenzione associare una colonna del file al campo ""Descrizione""!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Else
            If ColonnaDelCampo("RagioneSociale") < 0 Then
                MsgBox("Attenzione associare una colonna del file al campo ""RagioneSociale""!", MsgBoxStyle.Critical)
                Exit Sub
            End If
            If ImportaComeClienti.Checked = False And ImportaComeFornitori.Checked = False Then
                MsgBox("Attenzione selezionare se importare clienti e/o fornitori!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        End If

        If MsgBox("Importare le " & GrigliaAnteprimaExcel.RowCount & " righe del file come " & LCase(TipoImportazione.Text) & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Cursor = Cursors.WaitCursor
        ProgressBarMenu.Maximum = GrigliaAnteprimaExcel.RowCount
        ProgressBarMenu.Value = 0

        ' Each row increases exactly one of the three counters, so Inserite + GiaPresenti +
        ' Scartate always equals the number of preview rows.
        For Riga As Integer = 0 To GrigliaAnteprimaExcel.RowCount - 1
            Codice = ValoreCampo(Riga, "Codice")

            If Codice = "" Then
                Scartate = Scartate + 1
            ElseIf TipoImportazione.Text = "Articoli" Then
                If ValoreCampo(Riga, "Descrizione") = "" Then
                    Scartate = Scartate + 1
                ElseIf EsistenzaCodiceInTabella("TabellaArticoli", Codice) Or EsistenzaCodiceDicitura(Codice) Then
                    ' F_SchedaArticolo refuses a code that is already an article or a dicitura.
                    GiaPresenti = GiaPresenti + 1
                Else
                    InserisciArticolo(Riga)
                    Inserite = Inserite + 1
                End If
            Else
                If ValoreCampo(Riga, "RagioneSociale") = "" Then
                    Scartate = Scartate + 1
                ElseIf EsistenzaCodiceInTabella("TabellaAnagrafiche", Codice) Then
                    GiaPresenti = GiaPresenti + 1
                Else
                    InserisciAnagrafica(Riga)
                    Inserite = Inserite + 1
                End If
            End If

            ProgressBarMenu.Value = Riga + 1
            ' Events are pumped on rows 0, 20, 40 and so on, so the progress bar repaints during a
            ' long import.
            If Riga Mod 20 = 0 Then Application.DoEvents()
        Next

        ' One marker for the whole import, so other workstations reload their cached tables once.
        If Inserite > 0 Then
            If TipoImportazione.Text = "Articoli" Then
                StringaScriviValoreAggiornamentoDB("Articoli", True)
                CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
                CaricaDatasetGenericoDiAppoggio("TabellaArticoli")
            Else
                StringaScriviValoreAggiornamentoDB("Anagrafiche", True)
                CaricaDatasetGenericoDiAppoggio("TabellaAnagrafiche")
            End If
        End If

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Importazione " & LCase(TipoImportazione.Text) & " da file (" & Path.GetFileName(FileDaImportare.Text) & ": " & Inserite & " inseriti)", False)
        End If

        ProgressBarMenu.Value = 0
        Cursor = Cursors.Default

        MsgBox("Importazione terminata." & Chr(13) & Chr(13) &
               "Inseriti: " & Inserite & Chr(13) &
               "Già presenti (codice esistente): " & GiaPresenti & Chr(13) &
               "Scartati (dati obbligatori mancanti): " & Scartate, MsgBoxStyle.Information)
    End Sub

    Function EsistenzaCodiceInTabella(ByVal Tabella As String, ByVal Codice As String) As Boolean
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' The table name is joined into the SQL text, and is only ever one of the two literal
        ' table names passed by Importa_Click; the code is a parameter. Any matching row gives
        ' True.
        Comando.CommandText = "Select Indice From " & Tabella & " Where Codice = @Codice"
        Comando.Parameters.AddWithValue("@Codice", Codice)
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        EsistenzaCodiceInTabella = Lettore.HasRows
        Lettore.Close()
    End Function

    ''' <summary>
    ''' Fields taken from the sheet go in as parameters, the others with the defaults of a new
    ''' record (DefaultAnagrafica).
    ''' </summary>
    Sub InserisciAnagrafica(ByVal Riga As Integer)
        Dim Comando As New MySqlCommand
        Dim Valori As String = ""
        Dim Valore As String

        ' ColonneAnagrafica is walked in order, so Valori lines up with the column list joined at
        ' the INSERT.
        For I As Integer = 0 To ColonneAnagrafica.Length - 1
            Select Case ColonneAnagrafica(I)
                Case "Cliente"
                    ' Cliente and Fornitore come from the two check boxes, so one import can
                    ' create records that are both customers and suppliers.
                    Valore = "" & ConvertiTrueFalse(ImportaComeClienti.Checked)
                Case "Fornitore"
                    Valore = "" & ConvertiTrueFalse(ImportaComeFornitori.Checked)
                Case "OrdinamentoNumerico"
                    ' The code as a number, for numeric sorting ("00123" gives 123).
                    Valore = Str(ConvertiInNumero(ValoreCampo(Riga, "Codice")))
                Case Else
                    If ColonnaDelCampo(ColonneAnagrafica(I)) >= 0 Then
                        ' An assigned field becomes a parameter named after its column, e.g.
                        ' "@Email1" with the sheet's value; an assigned column with an empty cell
                        ' stores '' rather than the default.
                        Valore = "@" & ColonneAnagrafica(I)
                        Comando.Parameters.AddWithValue("@" & ColonneAnagrafica(I), ValoreCampo(Riga, ColonneAnagrafica(I)))
                    Else
                        Valore = DefaultAnagrafica(I)
                    End If
            End Select
            Valori = Valori & IIf(I = 0, "", ", ") & Valore
        Next

        ' The column list is joined from the same array as Valori, so names and values keep their
        ' positions.
        Comando.CommandText = "INSERT INTO TabellaAnagrafiche (" & String.Join(", ", ColonneAnagrafica) & ") VALUES (" & Valori & ")"
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' The same columns F_SchedaArticolo writes for a new article: prices of 0 are stored as null,
    ''' the VAT-inclusive prices are computed from the VAT code, the flags are those of a new
    ''' article and the default price lists those of the configuration.
    ''' </summary>
    Sub InserisciArticolo(ByVal Riga As Integer)
        Dim Comando As New MySqlCommand
        Dim CodiceIva As String = ValoreCampo(Riga, "CodiceIva")
        Dim Descrizione As String = PulisciStringaDaCaratteriSpeciali(ValoreCampo(Riga, "Descrizione"))
        ' The order matches both the six price columns and the six VAT-inclusive columns in the
        ' column list, since both loops below follow it.
        Dim Prezzi() As String = {"PrezzoAcquisto", "PrezzoVendita1", "PrezzoVendita2", "PrezzoVendita3", "PrezzoVendita4", "PrezzoVendita5"}
        Dim Prezzo As Double

        ' The VALUES text assembled below must follow this column list piece by piece; moving or
        ' adding a column needs the same change in the value sequence.
        g_Comando = "INSERT INTO TabellaArticoli (Codice, Descrizione, UM, CodiceIva, ValoreIva, Note, PrezzoAcquisto, PrezzoVendita1, PrezzoVendita2, PrezzoVendita3, PrezzoVendita4, PrezzoVendita5, Campo1, Campo2, Campo3, Campo4, RicaricoVendita1, RicaricoVendita2, RicaricoVendita3, RicaricoVendita4, RicaricoVendita5, Sconto1Acquisto, Sconto2Acquisto, Sconto1Vendita1, Sconto1Vendita2, Sconto1Vendita3, Sconto1Vendita4, Sconto1Vendita5, Sconto2Vendita1, Sconto2Vendita2, Sconto2Vendita3, Sconto2Vendita4, Sconto2Vendita5, ArticoloAttivo, NonMovimentaMagazzino, PrezzoAcquistoIvaInclusa, PrezzoVendita1IvaInclusa, PrezzoVendita2IvaInclusa, PrezzoVendita3IvaInclusa, PrezzoVendita4IvaInclusa, PrezzoVendita5IvaInclusa, ScortaMinima, QuantitaRiordino, Tipologia, PredefinitoAcquisto, PredefinitoAcquistoIvato, PredefinitoVendita1, PredefinitoVendita1Ivato, PredefinitoVendita2, PredefinitoVendita2Ivato, PredefinitoVendita3, PredefinitoVendita3Ivato, PredefinitoVendita4, PredefinitoVendita4Ivato, PredefinitoVendita5, PredefinitoVendita5Ivato, Descrizione255, AggiornaSoloPrezzoFornitore, InTuttiIMagazzini, EscludiDaStampaListino, Campo5, UMCampoCalcolato, ValoreCampoCalcolato, DicituraAggiuntivaCampoCalcolato, ScontoAcquistoTEXT, ScontoVendita1TEXT, ScontoVendita2TEXT, ScontoVendita3TEXT, ScontoVendita4TEXT, ScontoVendita5TEXT, CodiciAggiuntivi) "
        g_Comando = g_Comando & "VALUES (@Codice, @Descrizione, @UM, @CodiceIva, "
        ' Without a VAT code ValoreIva is stored as null; otherwise the code's rate is written as
        ' a number.
        If CodiceIva = "" Then
            g_Comando = g_Comando & "null, "
        Else
            g_Comando = g_Comando & Str(TrovaValoreCodiceIva(CodiceIva)) & ", "
        End If
        g_Comando = g_Comando & "@Note, "

        For Each NomePrezzo As String In Prezzi
            Prezzo = ConvertiInNumero(ValoreCampo(Riga, NomePrezzo))
            ' A price that is 0, empty or not assigned is stored as null.
            If Prezzo = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                g_Comando = g_Comando & Str(Prezzo) & ", "
            End If
        Next

        ' Campo1..4, the five mark-ups, the twelve discounts, active, moves stock.
        g_Comando = g_Comando & "'', '', '', '', 0, 0, 0, 0, 0, null, null, null, null, null, null, null, null, null, null, null, null, 1, 0, "

        For Each NomePrezzo As String In Prezzi
            Prezzo = ConvertiInNumero(ValoreCampo(Riga, NomePrezzo))
            If Prezzo = 0 Then
                g_Comando = g_Comando & "null, "
            Else
                ' Each VAT-inclusive price is the price plus price/100 times the rate, e.g. 10 at
                ' a rate of 22 gives 12.2.
                g_Comando = g_Comando & Str(Prezzo + (Prezzo / 100 * TrovaValoreCodiceIva(CodiceIva))) & ", "
            End If
        Next

        ' A minimum stock of 0 or none is stored as null; the next line adds a null
        ' QuantitaRiordino and the type 'Articolo'.
        If ConvertiInNumero(ValoreCampo(Riga, "ScortaMinima")) = 0 Then
            g_Comando = g_Comando & "null, "
        Else
            g_Comando = g_Comando & Str(ConvertiInNumero(ValoreCampo(Riga, "ScortaMinima"))) & ", "
        End If
        g_Comando = g_Comando & "null, 'Articolo', "

        ' One plain and one VAT-inclusive flag per price, in the same order as the Predefinito
        ' columns of the column list.
        g_Comando = g_Comando & ConvertiTrueFalse(g_PredefinitoAcquisto) & ", " & ConvertiTrueFalse(g_PredefinitoAcquistoIvato) & ", "
        g_Comando = g_Comando & ConvertiTrueFalse(g_PredefinitoVendita1) & ", " & ConvertiTrueFalse(g_PredefinitoVendita1Ivato) & ", "
        g_Comando = g_Comando & ConvertiTrueFalse(g_PredefinitoVendita2) & ", " & ConvertiTrueFalse(g_PredefinitoVendita2Ivato) & ", "
        g_Comando = g_Comando & ConvertiTrueFalse(g_PredefinitoVendita3) & ", " & ConvertiTrueFalse(g_PredefinitoVendita3Ivato) & ", "
        g_Comando = g_Comando & ConvertiTrueFalse(g_PredefinitoVendita4) & ", " & ConvertiTrueFalse(g_PredefinitoVendita4Ivato) & ", "
        g_Comando = g_Comando & ConvertiTrueFalse(g_PredefinitoVendita5) & ", " & ConvertiTrueFalse(g_PredefinitoVendita5Ivato) & ", "

        ' Descrizione255, only the supplier price updated, in every warehouse, not excluded from the
        ' price list, Campo5, the computed field, the six discount texts, the additional codes.
        g_Comando = g_Comando & "@Descrizione255, 1, 1, 0, '', '', 0, '', '', '', '', '', '', '', '')"

        Comando.CommandText = g_Comando
        ' The code is read again from the sheet, so it is the same trimmed value Importa_Click
        ' checked before calling.
        Comando.Parameters.AddWithValue("@Codice", ValoreCampo(Riga, "Codice"))
        Comando.Parameters.AddWithValue("@Descrizione", Descrizione)
        Comando.Parameters.AddWithValue("@UM", ValoreCampo(Riga, "UM"))
        Comando.Parameters.AddWithValue("@CodiceIva", CodiceIva)
        Comando.Parameters.AddWithValue("@Note", ValoreCampo(Riga, "Note"))
        ' Descrizione255 holds the first 255 characters of the description after it has been
        ' passed through PulisciStringaDaCaratteriSpeciali.
        Comando.Parameters.AddWithValue("@Descrizione255", Mid(Descrizione, 1, 255))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

#End Region

End Class
