' Lists the article lines of outgoing documents from the MySQL database, filtered by date,
' document type and number, customer, agent, destination and three registry fields, and then
' totals pieces and turnover per article and year. Load only fills the filter lists and sets the
' date range from January 1 of the current year to today; no lines are read until Aggiorna is
' clicked. Several filters are pairs of combo boxes, one shown and one hidden, kept aligned by
' index, so every loader must add to both in the same order. All queries share g_Comando and
' ConnessioneDB, and each reader is closed before the next command runs on that connection.
' GrigliaCalcoli is computed from Griglia's cells, so its totals depend on Griglia's column
' positions.
Imports MySql.Data.MySqlClient

Partial Public Class F_TelririoStatistiche
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the filter lists; the lines are loaded only by "Elabora Dati ..." (Aggiorna).
    ''' </summary>
    Private Sub F_TelririoStatistiche_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Statistiche Telririo"

        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        GrigliaCalcoli.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaCalcoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaCalcoli.DefaultCellStyle.ForeColor = Color.Black

        ' The three registry fields carry their configured names, as in F_StatisticheNEW.
        If g_NomeCampo1Anagrafica <> "" Then LabelCampo1.Text = g_NomeCampo1Anagrafica
        If g_NomeCampo4Anagrafica <> "" Then LabelCampo4.Text = g_NomeCampo4Anagrafica
        If g_NomeCampo6Anagrafica <> "" Then LabelCampo6.Text = g_NomeCampo6Anagrafica

        ' "01/01/" plus the current year reads as January 1 whatever the culture's day/month
        ' order, because day and month are equal.
        Dal.Text = DateValue("01/01/" & Now.Year)
        Al.Text = Now.Date

        ' CaricaDocumenti sets Doc.SelectedIndex, which moves CodiceDocumento; the flag makes
        ' CodiceDocumento_SelectedIndexChanged return at once while the lists are rebuilt.
        NonFareSelectChangeCodiceDocumento = True
        CaricaDocumenti()
        NonFareSelectChangeCodiceDocumento = False

        ' With no agents the group stays disabled and CodiceAgente keeps empty text, so
        ' AggiornaGriglia adds no agent clause.
        If g_EsistenzaAgenti = True Then
            CaricaAgenti()
            GroupBoxAgente.Enabled = True
        Else
            GroupBoxAgente.Enabled = False
        End If

        CaricaComboRagioneSociale()
        CaricaComboRagioneSocialeDestinazione()
        CaricaCampo1()
        CaricaCampo4()
        CaricaCampo6()

        ' Rewriting every destination code is offered to the administrator only, like the
        ' double-clicks on the grids.
        ResetCodiciDestinazioni.Visible = (g_Utente = "Amministratore")

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub Aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aggiorna.Click
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Fills Griglia with the article lines of the outgoing documents that match the filters, in
    ''' the columns Esporta_Click reads: 0 document index, 1 document, 2 number, 3 date, 4 article
    ''' code, 5 description, 6 quantity, 7 UM, 8 unit price, 9-10 discounts, 11 line total, 12
    ''' agent, 13-15 customer code, name and province, 16-18 destination code, name and province,
    ''' 19 registry index, 20 category (Campo1), 21 purchase group (Campo4, "NN name"). GrigliaCalcoli
    ''' then gets the pieces and turnover of each article per year, the table
    ''' TrovaDatiArticoloTelririo reads.
    ''' </summary>
    Public Sub AggiornaGriglia()

        ' Parameters are added to this command one by one as each filter clause is appended to
        ' g_Comando, so text and parameters must stay in step.
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim Intestazioni() As String = {"IndiceDocumento", "Documento", "N°", "Data", "Codice", "Descrizione", "Q.tà", "UM", "Prezzo", "Sc. 1", "Sc. 2", "Totale", "Agente", "Cod. Cliente", "Cliente", "Prov.", "Cod. Dest.", "Destinazione", "Prov. Dest.", "IndiceAnagrafica", "Categoria", "Gruppo Acquisto"}

        Me.Cursor = Cursors.WaitCursor

        Griglia.Visible = False
        ' A grid cannot clear its rows while bound, so the data source is dropped first; the grid
        ' stays hidden while it is rebuilt and filled.
        Griglia.DataSource = Nothing
        Griglia.Rows.Clear()
        Griglia.Columns.Clear()
        ' Columns are rebuilt on every refresh with sorting off, so the column indexes used below
        ' and by Esporta_Click stay fixed.
        For Colonna = 0 To Intestazioni.Length - 1
            Dim NuovaColonna As New DataGridViewTextBoxColumn
            NuovaColonna.HeaderText = Intestazioni(Colonna)
            NuovaColonna.SortMode = DataGridViewColumnSortMode.NotSortable
            Griglia.Columns.Add(NuovaColonna)
        Next
        ' Quantity, price, the two discounts and the line total are right-aligned.
        For Each Colonna As Integer In New Integer() {6, 8, 9, 10, 11}
            Griglia.Columns(Colonna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        Griglia.Columns(6).DefaultCellStyle.Format = g_FormatoQta
        Griglia.Columns(8).DefaultCellStyle.Format = g_FormatoValuta
        Griglia.Columns(11).DefaultCellStyle.Format = g_FormatoValuta
        ' Columns 0 and 19 hold the document and registry indexes, which are kept but hidden.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(19).Visible = False
        Griglia.Columns(5).Width = 250
        Griglia.Columns(14).Width = 200
        Griglia.Columns(17).Width = 200

        ' Lines join their document and the document's parameters; DocumentoDaTerzi = 0 limits
        ' them to outgoing types, and lines with an empty article code are left out. The LEFT JOIN
        ' keeps lines whose customer code has no registry row; for those, Categoria and
        ' GruppoAcquisto come back null and become empty text below.
        g_Comando = "Select TabellaRighe.Codice, TabellaRighe.Descrizione, TabellaRighe.Qta, TabellaRighe.UM, TabellaRighe.PrezzoUnitario, TabellaRighe.Sconto1, TabellaRighe.Sconto2, TabellaRighe.Totale, " &
                    "TabellaDocumenti.Indice as IndiceDoc, TabellaDocumenti.TipoDocumento as TipoDoc, TabellaDocumenti.NumeroDocumento as NumeroDoc, TabellaDocumenti.SerieDocumento as SerieDoc, TabellaDocumenti.DataDocumento as DataDoc, " &
                    "TabellaDocumenti.Agente as AgenteDoc, TabellaDocumenti.CodiceAnagrafica as CodiceCliente, TabellaDocumenti.RagioneSociale as Cliente, TabellaDocumenti.Provincia as ProvinciaCliente, " &
                    "TabellaDocumenti.CodiceDestinazione as CodiceDest, TabellaDocumenti.RagioneSocialeDestinazione as Dest, TabellaDocumenti.ProvinciaDestinazione as ProvinciaDest, " &
                    "TabellaAnagrafiche.Indice as IndiceAnag, TabellaAnagrafiche.Campo1 as Categoria, TabellaAnagrafiche.Campo4 as GruppoAcquisto " &
                    "FROM ((TabellaRighe INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaRighe.IndiceDocumento) " &
                    "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " &
                    "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " &
                    "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 and TabellaRighe.Codice <> '' "

        ' Dates are inlined as converted literals only when the text passes IsDateCris; blank or
        ' invalid text removes that bound, and both bounds are inclusive.
        If IsDateCris(Dal.Text) Then g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        If IsDateCris(Al.Text) Then g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        ' CodiceDocumento is the hidden code list; its first entry is empty, so "Tutti i Documenti
        ' ..." adds no clause.
        If CodiceDocumento.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.CodiceDocumento = @CodiceDocumento "
            Comando.Parameters.AddWithValue("@CodiceDocumento", CodiceDocumento.Text)
        End If
        If NumeroDocumento.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.NumeroDocumento = @NumeroDocumento "
            Comando.Parameters.AddWithValue("@NumeroDocumento", NumeroDocumento.Text)
        End If
        If CodiceAnagrafica.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.CodiceAnagrafica = @CodiceAnagrafica "
            Comando.Parameters.AddWithValue("@CodiceAnagrafica", CodiceAnagrafica.Text)
        End If
        If CodiceAgente.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.CodiceAgente = @CodiceAgente "
            Comando.Parameters.AddWithValue("@CodiceAgente", CodiceAgente.Text)
        End If
        If CodiceDestinazione.Text <> "" Then
            g_Comando = g_Comando & " and TabellaDocumenti.CodiceDestinazione = @CodiceDestinazione "
            Comando.Parameters.AddWithValue("@CodiceDestinazione", CodiceDestinazione.Text)
        End If
        ' These clauses test the left-joined registry row, so once Campo1, Campo4 or Campo6 is
        ' set, lines without a registry row no longer match.
        If Campo1.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo1 = @Campo1 "
            Comando.Parameters.AddWithValue("@Campo1", Campo1.Text)
        End If
        If Campo4.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo4 = @Campo4 "
            Comando.Parameters.AddWithValue("@Campo4", Campo4.Text)
        End If
        If Campo6.Text <> "" Then
            g_Comando = g_Comando & " and TabellaAnagrafiche.Campo6 = @Campo6 "
            Comando.Parameters.AddWithValue("@Campo6", Campo6.Text)
        End If
        ' Ordering by date, number and line index keeps each document's lines together and in
        ' their entry order.
        g_Comando = g_Comando & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.NumeroDocumento, TabellaRighe.Indice "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader

        Do While Lettore.Read
            Griglia.Rows.Add()
            With Griglia.Rows(Griglia.RowCount - 1)
                .Cells(0).Value = Lettore("IndiceDoc")
                .Cells(1).Value = Lettore("TipoDoc").ToString
                ' Number and series are joined into one cell, so number 12 with series "A" shows
                ' as "12A".
                .Cells(2).Value = Lettore("NumeroDoc").ToString & Lettore("SerieDoc").ToString
                ' Null date, quantity, price and total leave their cells empty instead of holding
                ' DBNull.
                If Not IsDBNull(Lettore("DataDoc")) Then .Cells(3).Value = FormatDateTime(Lettore("DataDoc"), DateFormat.ShortDate)
                .Cells(4).Value = Lettore("Codice").ToString
                .Cells(5).Value = Lettore("Descrizione").ToString
                If Not IsDBNull(Lettore("Qta")) Then .Cells(6).Value = Lettore("Qta")
                .Cells(7).Value = Lettore("UM").ToString
                If Not IsDBNull(Lettore("PrezzoUnitario")) Then .Cells(8).Value = Lettore("PrezzoUnitario")
                ' Discounts are copied as text, not as numbers.
                .Cells(9).Value = Lettore("Sconto1").ToString
                .Cells(10).Value = Lettore("Sconto2").ToString
                If Not IsDBNull(Lettore("Totale")) Then .Cells(11).Value = Lettore("Totale")
                .Cells(12).Value = Lettore("AgenteDoc").ToString
                .Cells(13).Value = Lettore("CodiceCliente").ToString
                .Cells(14).Value = Lettore("Cliente").ToString
                .Cells(15).Value = Lettore("ProvinciaCliente").ToString
                .Cells(16).Value = Lettore("CodiceDest").ToString
                .Cells(17).Value = Lettore("Dest").ToString
                .Cells(18).Value = Lettore("ProvinciaDest").ToString
                .Cells(19).Value = Lettore("IndiceAnag").ToString
                .Cells(20).Value = Lettore("Categoria").ToString
                .Cells(21).Value = Lettore("GruppoAcquisto").ToString
            End With
        Loop

        ' The reader must be closed before another command can run on the shared connection.
        Lettore.Close()

        TotaleRighe.Text = "N° righe: " & Griglia.RowCount
        Griglia.Visible = True

        ' Totals per article and year of the lines above.
        GrigliaCalcoli.Visible = False
        GrigliaCalcoli.DataSource = Nothing
        GrigliaCalcoli.Rows.Clear()
        GrigliaCalcoli.Columns.Clear()
        For Each Intestazione As String In New String() {"Codice", "Pezzi", "Fatturato", "Anno"}
            Dim NuovaColonna As New DataGridViewTextBoxColumn
            NuovaColonna.HeaderText = Intestazione
            GrigliaCalcoli.Columns.Add(NuovaColonna)
        Next
        GrigliaCalcoli.Columns(1).DefaultCellStyle.Format = g_FormatoQta
        GrigliaCalcoli.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        GrigliaCalcoli.Columns(2).DefaultCellStyle.Format = g_FormatoValuta
        GrigliaCalcoli.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Each key is article code plus year, mapped to that pair's row in GrigliaCalcoli. For
        ' example, ART1 lines with 3 pieces and 30, then 2 pieces and 20 in the same year, give
        ' one row with Pezzi 5 and Fatturato 50; an ART1 line from another year opens a second
        ' row.
        Dim RigaArticolo As New Dictionary(Of String, Integer)
        For Riga = 0 To Griglia.RowCount - 1
            Dim AnnoRiga As String = ""
            ' The year is read back from the displayed short date; a line with no date gets an
            ' empty year and is grouped under a key such as "ART1|".
            If IsDateCris(Griglia.Rows(Riga).Cells(3).FormattedValue) Then AnnoRiga = Year(DateValue(Griglia.Rows(Riga).Cells(3).FormattedValue))
            Dim Chiave As String = Griglia.Rows(Riga).Cells(4).FormattedValue & "|" & AnnoRiga
            If Not RigaArticolo.ContainsKey(Chiave) Then
                ' New rows start at 0.0 so the sums below add to numbers, not to empty cells.
                GrigliaCalcoli.Rows.Add(Griglia.Rows(Riga).Cells(4).FormattedValue, 0.0, 0.0, AnnoRiga)
                RigaArticolo.Add(Chiave, GrigliaCalcoli.RowCount - 1)
            End If
            With GrigliaCalcoli.Rows(RigaArticolo(Chiave))
                ' Pieces come from column 6 and turnover from column 11, each passed through
                ' ConvertiInNumeroPerDB before it is added.
                .Cells(1).Value = .Cells(1).Value + ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(6).Value)
                .Cells(2).Value = .Cells(2).Value + ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(11).Value)
            End With
        Next
        GrigliaCalcoli.Visible = True

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Doc shows the outgoing document types; the hidden CodiceDocumento holds their codes at the
    ''' same indexes, with the "all documents" entry first.
    ''' </summary>
    Public Sub CaricaDocumenti()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Both lists are cleared and refilled in parallel: index 0 is the empty code for "all
        ' documents", and each type then takes the same index in both lists.
        CodiceDocumento.Items.Clear()
        Doc.Items.Clear()
        CodiceDocumento.Items.Add("")
        Doc.Items.Add("Tutti i Documenti ...")

        ' Only active outgoing document types are listed, in their configured Ordinamento.
        g_Comando = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE DocumentoDaTerzi = 0 and attivo = 1 order by TabellaTipiDiDocumenti.Ordinamento "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        Do While Lettore.Read
            CodiceDocumento.Items.Add(Lettore("Codice"))
            ' The shown text is the type name followed by its code in brackets.
            Doc.Items.Add(Lettore("Documento") & "  (" & Lettore("Codice") & ")")
        Loop
        Lettore.Close()

        ' Selecting the first entry goes through Doc_SelectedIndexChanged, which puts
        ' CodiceDocumento on its empty code.
        Doc.SelectedIndex = 0
    End Sub

    Private Sub Doc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Doc.SelectedIndexChanged
        ' Changing this index raises CodiceDocumento_SelectedIndexChanged, which sets
        ' TipoDocumento; setting Doc back to the same index raises nothing, so the two handlers do
        ' not loop.
        CodiceDocumento.SelectedIndex = Doc.SelectedIndex
    End Sub

    Private Sub CodiceDocumento_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceDocumento.SelectedIndexChanged
        If NonFareSelectChangeCodiceDocumento = True Then Exit Sub
        Doc.SelectedIndex = CodiceDocumento.SelectedIndex
        ' TipoDocumento gets the shown name only for a real type; the "all documents" entry clears
        ' it.
        If CodiceDocumento.SelectedIndex > 0 Then
            TipoDocumento.Text = Doc.Text
        Else
            TipoDocumento.Text = ""
        End If
    End Sub

    Public Sub CaricaAgenti()
        ' Errors while reading the shared TabellaAgenti table are skipped rather than raised, so
        ' the lists can end up holding only their blank first entries.
        On Error Resume Next

        CodiceAgente.Items.Clear()
        Agente.Items.Clear()
        ' The blank first entries let the user pick no agent, which leaves the agent filter off.
        CodiceAgente.Items.Add("")
        Agente.Items.Add("")
        For Contatore = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Contatore).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Contatore).Item("Agente"))
        Next

        On Error GoTo 0
    End Sub

    Private Sub Agente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Agente.SelectedIndexChanged
        ' The two agent lists mirror each other by index; setting an unchanged index raises no
        ' event, so this stops after one round.
        CodiceAgente.SelectedIndex = Agente.SelectedIndex
    End Sub

    Private Sub CodiceAgente_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceAgente.SelectedIndexChanged
        Agente.SelectedIndex = CodiceAgente.SelectedIndex
    End Sub

    ''' <summary>
    ''' Customers in RagioneSociale, their indexes at the same positions in the hidden
    ''' IndiceAnagrafica.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        RagioneSociale.Items.Clear()
        IndiceAnagrafica.Items.Clear()

        ' Only customers are listed, by name, skipping index 0; IndiceAnagrafica gets each index
        ' at the same position as its name.
        g_Comando = "Select Indice, RagioneSociale from TabellaAnagrafiche where Indice > 0 and Cliente = 1 ORDER by RagioneSociale"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        Do While Lettore.Read
            IndiceAnagrafica.Items.Add(Lettore("Indice"))
            RagioneSociale.Items.Add(Lettore("RagioneSociale").ToString)
        Loop
        Lettore.Close()
    End Sub

    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        ' The index is -1 when the text no longer matches an item, for example after a reset, so
        ' nothing is looked up.
        If RagioneSociale.SelectedIndex < 0 Then Exit Sub
        ' The hidden list gives the registry index at the same position, and the customer is then
        ' loaded by Indice.
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
        CaricaDatiAnagrafica("Indice", IndiceAnagrafica.Text)
    End Sub

    ''' <summary>
    ''' Enter in the code looks the customer up by code.
    ''' </summary>
    Private Sub CodiceAnagrafica_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        ' Key code 13 is Enter; marking it handled keeps the key from being processed further by
        ' the text box.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            If CodiceAnagrafica.Text <> "" Then CaricaDatiAnagrafica("Codice", CodiceAnagrafica.Text)
        End If
    End Sub

    ''' <summary>
    ''' Shows code, name, VAT number and tax code of the customer found by Campo ("Indice" or
    ''' "Codice") and reloads the destinations of that customer.
    ''' </summary>
    Sub CaricaDatiAnagrafica(ByVal Campo As String, ByVal Valore As String)
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' Campo is put into the SQL as a column name, so callers must pass only a known column
        ' such as "Indice" or "Codice"; the value itself goes in as a parameter.
        g_Comando = "Select Indice, Codice, RagioneSociale, PartitaIva, CodiceFiscale from TabellaAnagrafiche where " & Campo & " = @Valore "
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@Valore", Valore)
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        ' Only the first matching row is used; when none matches, a warning is shown and the
        ' customer fields keep their old values.
        If Lettore.Read Then
            IndiceAnagrafica.Text = Lettore("Indice").ToString
            CodiceAnagrafica.Text = Lettore("Codice").ToString
            RagioneSociale.Text = Lettore("RagioneSociale").ToString
            PartitaIva.Text = Lettore("PartitaIva").ToString
            CodiceFiscale.Text = Lettore("CodiceFiscale").ToString
        Else
            MsgBox("Attenzione, cliente non trovato!", MsgBoxStyle.Exclamation)
        End If
        Lettore.Close()

        ' The destination belonged to the previous customer, so it is cleared and the destination
        ' list reloaded, even when the lookup failed.
        RagioneSocialeDestinazione.Text = ""
        CodiceDestinazione.Text = ""
        CaricaComboRagioneSocialeDestinazione()
    End Sub

    Private Sub ResetRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRagioneSociale.Click
        ' Clearing CodiceAnagrafica removes the customer clause from AggiornaGriglia along with
        ' the shown details.
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
        RagioneSocialeDestinazione.Text = ""
        CodiceDestinazione.Text = ""
        CaricaComboRagioneSocialeDestinazione()
    End Sub

    Private Sub ResetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDate.Click
        ' Empty dates fail IsDateCris, so AggiornaGriglia then applies no date bounds.
        Dal.Text = ""
        Al.Text = ""
    End Sub

    Private Sub ResetDocumenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDocumenti.Click
        ' Index 0 also puts CodiceDocumento on its empty code, removing the document-type filter.
        Doc.SelectedIndex = 0
        NumeroDocumento.Text = ""
    End Sub

    Private Sub LabelDalDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDalDocumento.Click

        ' Errors raised while the calendar is open are skipped.
        On Error Resume Next

        ' g_DataSelezionata passes the current date into F_Calendario and carries the chosen one
        ' back; if it is empty after the dialog closes, Dal is left unchanged.
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        Dal.Focus()

        On Error GoTo 0

    End Sub

    Private Sub Dal_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        ' The label is hidden while Dal has focus, and any existing date is selected so typing
        ' replaces it.
        LabelDalDocumento.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If
    End Sub

End Class
