' Lists the still-open lines of documents whose type manages evasion, lets the user type a
' quantity to evade in the list, and exports or prints it. Load fills the filter controls while
' CliccatoSuResetDate is raised and then calls Aggiorna once. CaricaGrigliaTEMP reads the lines
' into the working grid GrigliaTemp through a MySQL command whose text filters are bound by name.
' GrigliaEvasioneArticoli, whose twelve columns DimensionaGriglia defines, is what the export, the
' print and the evade-all commands read. Printing still goes back to GrigliaTemp for the party and
' the unit. NonFareSelectedIndexChangedMagazzini and AggiornaInActivate are flags that keep the
' change events and activations from causing extra refreshes.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_GestioneEvasi
    Inherits System.Windows.Forms.Form

    Private Sub F_GestioneEvasi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Evasione Articoli"

        ' Cells use regular Arial 9 and headers use bold Arial 9; column 9 is made bold later in
        ' DimensionaGriglia.
        GrigliaEvasioneArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaEvasioneArticoli.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaEvasioneArticoli.DefaultCellStyle.ForeColor = Color.Black

        ' The labels take their names from globals, so the article field filters show their
        ' configured names.
        LabelCampo1.Text = g_NomeCampo1Articolo
        LabelCampo2.Text = g_NomeCampo2Articolo
        LabelCampo3.Text = g_NomeCampo3Articolo
        LabelCampo4.Text = g_NomeCampo4Articolo

        ' The filters are filled without refreshing the list; Aggiorna runs once at the end.
        CliccatoSuResetDate = True
        Anno.Items.Clear()
        ' The empty first item lets the year filter be cleared.
        Anno.Items.Add("")
        ' This adds eleven years: the current one and the ten before it, newest first, so with
        ' current year Y the list reads "", Y, Y-1 … Y-10.
        For Contatore As Integer = 0 To 10
            Anno.Items.Add(CStr(Year(Now) - Contatore))
        Next

        CaricaDocumenti()
        CaricaRiferimenti()
        CaricaCombo()
        CaricaMagazzini()
        CaricaComboRagioneSociale()

        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = CStr(Now.Year)
        ' Dal becomes the first day of the current month, and Al takes the day count GiorniMese
        ' returns for it, both as dd/MM/yyyy, so the default range covers the whole current month.
        Dal.Text = "01/" & Format(Now.Month, "00") & "/" & Now.Year
        Al.Text = GiorniMese(Now.Month, Now.Year) & "/" & Format(Now.Month, "00") & "/" & Now.Year
        ' The flag is lowered before Aggiorna, so later edits to the filters refresh the list
        ' again.
        CliccatoSuResetDate = False

        Aggiorna()
    End Sub

    ''' <summary>
    ''' Back from a document opened from the list, the list is read again.
    ''' </summary>
    Private Sub F_GestioneEvasi_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        If AggiornaInActivate = True Then
            ' The flag is cleared before refreshing, so one request gives one refresh rather than
            ' one per activation.
            AggiornaInActivate = False
            Aggiorna()
        End If
    End Sub

    Private Sub F_GestioneEvasi_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' As F_ElencoDocumenti: "No" restores the saved size, centred; "Si" maximizes.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            ' Width and Height are read from the ini only in the "No" case, and their text values
            ' are converted to the integer properties.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centres the form in the working area; for example, an area 1080
                ' high and a form 600 high give Top = 540 − 300 = 240.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub F_GestioneEvasi_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Errors in these steps are skipped, so they do not stop the form from closing.
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        ' A later opening does not reuse the scroll position kept for a document opened from the list.
        g_PrimaRigaVisualizzata = 0
        ' The size and window state saved here are what the Shown handler reads on the next
        ' opening.
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' KeyPreview is on while a line cell is entered: in the quantity to evade (column 9) Enter is
    ''' swallowed and a typed period becomes the decimal comma, as in the document lines.
    ''' </summary>
    Private Sub F_GestioneEvasi_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If GrigliaEvasioneArticoli.CurrentCell Is Nothing Then Exit Sub
        If GrigliaEvasioneArticoli.CurrentCell.ColumnIndex <> 9 Then Exit Sub
        If e.KeyChar = Chr(13) Then e.Handled = True
        ' Chr(44) is the comma.
        If e.KeyChar = "." Then e.KeyChar = Chr(44)
    End Sub

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CodiceMagazzino and Magazzino are parallel lists (code, description) of the warehouses in
    ''' VMagazzini, with an empty first item for "every warehouse".
    ''' </summary>
    Sub CaricaMagazzini()
        ' The flag is raised while the items and texts are reset, so the two sync handlers neither
        ' run nor call Aggiorna during the load.
        NonFareSelectedIndexChangedMagazzini = True
        CodiceMagazzino.Items.Clear()
        Magazzino.Items.Clear()
        CodiceMagazzino.Items.Add("")
        Magazzino.Items.Add("")
        If g_EsistenzaPiuMagazzini = True Then
            ' VMagazzini rows 1 to 20 are read up to the first empty code. Because item 0 is the
            ' empty entry in both combos, a warehouse sits at the same index in each, which the
            ' sync handlers rely on.
            For Indice As Integer = 1 To 20
                If VMagazzini(Indice, 1) = "" Then Exit For
                CodiceMagazzino.Items.Add(VMagazzini(Indice, 1))
                Magazzino.Items.Add(VMagazzini(Indice, 2))
            Next
        Else
            ' With one warehouse only, the single entry comes from the globals and the description
            ' combo is disabled.
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If
        CodiceMagazzino.Text = ""
        Magazzino.Text = ""
        Magazzino.Enabled = g_EsistenzaPiuMagazzini
        NonFareSelectedIndexChangedMagazzini = False
    End Sub

    Private Sub Magazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Magazzino.SelectedIndexChanged
        If NonFareSelectedIndexChangedMagazzini Then Exit Sub
        NonFareSelectedIndexChangedMagazzini = True
        ' Setting the partner's SelectedIndex raises its own SelectedIndexChanged. With the flag
        ' raised, that handler returns at once, so the two do not call each other and Aggiorna
        ' runs once. Choosing item 3 here selects item 3 in CodiceMagazzino.
        CodiceMagazzino.SelectedIndex = Magazzino.SelectedIndex
        NonFareSelectedIndexChangedMagazzini = False
        Aggiorna()
    End Sub

    Private Sub CodiceMagazzino_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        If NonFareSelectedIndexChangedMagazzini Then Exit Sub
        NonFareSelectedIndexChangedMagazzini = True
        ' This mirrors Magazzino_SelectedIndexChanged: the flag stops the echo and Aggiorna runs
        ' once.
        Magazzino.SelectedIndex = CodiceMagazzino.SelectedIndex
        NonFareSelectedIndexChangedMagazzini = False
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Twelve columns: 0 document index and 1 line index (hidden), 2 document (a click opens it),
    ''' 3 extra codes (hidden), 4 article, 5 description, 6 quantity and unit, 7 still to evade
    ''' from customer orders (OC), 8 from supplier orders (OF), 9 quantity to evade now (the only
    ''' editable column), 10 already evaded, 11 amount.
    ''' </summary>
    Sub DimensionaGriglia()
        ' Data source, rows and columns are all cleared, so a second call does not add a second
        ' set of twelve columns.
        GrigliaEvasioneArticoli.DataSource = Nothing
        GrigliaEvasioneArticoli.Rows.Clear()
        GrigliaEvasioneArticoli.Columns.Clear()

        Dim Intestazioni() As String = {"Indice", "IndiceRiga", "Documento", "Codici", "Articolo", "Descrizione", "Q.tà", "O.C.", "O.F.", "Da evadere", "Evasi", "Importo €"}
        For Colonna As Integer = 0 To Intestazioni.Length - 1
            Dim NuovaColonna As New DataGridViewTextBoxColumn
            NuovaColonna.HeaderText = Intestazioni(Colonna)
            NuovaColonna.SortMode = DataGridViewColumnSortMode.NotSortable
            ' ReadOnly is False only when Colonna is 9, so the quantity to evade is the one
            ' editable cell of each row.
            NuovaColonna.ReadOnly = (Colonna <> 9)
            GrigliaEvasioneArticoli.Columns.Add(NuovaColonna)
        Next

        GrigliaEvasioneArticoli.Columns(0).Visible = False
        GrigliaEvasioneArticoli.Columns(1).Visible = False
        GrigliaEvasioneArticoli.Columns(3).Visible = False
        GrigliaEvasioneArticoli.Columns(2).Width = 220
        ' Document text is dark blue to mark it as the clickable column.
        GrigliaEvasioneArticoli.Columns(2).DefaultCellStyle.ForeColor = Color.FromArgb(0, 0, 192)
        GrigliaEvasioneArticoli.Columns(4).Width = 110
        GrigliaEvasioneArticoli.Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaEvasioneArticoli.Columns(6).Width = 80
        ' Quantity and amount columns 6 to 11 are right-aligned.
        For Colonna As Integer = 6 To 11
            GrigliaEvasioneArticoli.Columns(Colonna).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        For Colonna As Integer = 7 To 11
            GrigliaEvasioneArticoli.Columns(Colonna).Width = 75
        Next
        ' A pale yellow background and bold font make the editable column stand out.
        GrigliaEvasioneArticoli.Columns(9).DefaultCellStyle.BackColor = Color.FromArgb(255, 255, 225)
        GrigliaEvasioneArticoli.Columns(9).DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaEvasioneArticoli.Columns(10).DefaultCellStyle.ForeColor = Color.Gray
    End Sub

    ''' <summary>
    ''' Reads into GrigliaTemp the lines still open of the documents whose type manages evasion
    ''' (TabellaParametriDocumenti.Evaso): ordered quantity (customer or supplier order) above
    ''' what is already evaded. The filters on this form apply: dates, party, reference, article
    ''' code and description, the five article fields and the warehouse. Lines of one document
    ''' stay together, ordered by date and document. Columns: 0 document, 1 line, 2 party, 3 type,
    ''' 4 number, 5 series, 6 date, 7 article, 8 description, 9 unit, 10 quantity, 11 OC, 12 OF,
    ''' 13 evaded, 14 party code, 15 extra codes, 16 warehouse, 17 amount.
    ''' </summary>
    Sub CaricaGrigliaTEMP()
        ' The command is created first, so each filter can add its parameter while Condizione is
        ' being built. MySQL binds @names by name, so the order of the AddWithValue calls does not
        ' matter.
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim Condizione As String = ""

        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.Rows.Clear()
        ' The 18 unbound columns match, one for one, the 18 values passed to Rows.Add below.
        GrigliaTemp.ColumnCount = 18

        ' The dates are written into the text as literals through ConvertiInDataPerDBMySQL; text
        ' that IsDateCris does not accept adds no bound.
        If IsDateCris(Dal.Text) Then
            Condizione &= " and TabellaDocumenti.DataDocumento >= '" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Al.Text) Then
            Condizione &= " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If
        ' The party filter needs both an index above 0 and a non-empty name; the index goes into
        ' the text as the number Val returns.
        If Val(IndiceAnagrafica.Text) > 0 And RagioneSociale.Text <> "" Then
            Condizione &= " and TabellaDocumenti.IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
        End If
        If ComboRiferimentoDocumento.Text <> "" Then
            Condizione &= " and TabellaDocumenti.ComboRiferimentoDocumento = @Riferimento "
            Comando.Parameters.AddWithValue("@Riferimento", ComboRiferimentoDocumento.Text)
        End If
        If Trim(Codice.Text) <> "" Then
            ' The % on both sides matches the text anywhere in the code, so "AB" matches "XAB1".
            Condizione &= " and TabellaRighe.Codice like @Codice "
            Comando.Parameters.AddWithValue("@Codice", "%" & Trim(Codice.Text) & "%")
        End If
        If Trim(Descrizione.Text) <> "" Then
            Condizione &= " and TabellaRighe.Descrizione like @Descrizione "
            Comando.Parameters.AddWithValue("@Descrizione", "%" & Trim(Descrizione.Text) & "%")
        End If
        ' Campi(k) maps to TabellaArticoli.Campo(k+1); for example, a value in Campo3 adds " and
        ' TabellaArticoli.Campo3 = @Campo3". Because of the LEFT JOIN, a line with no article row
        ' has null fields, so any of these filters drops it.
        Dim Campi() As ComboBox = {Campo1, Campo2, Campo3, Campo4, Campo5}
        For k As Integer = 0 To 4
            If Campi(k).Text <> "" Then
                Condizione &= " and TabellaArticoli.Campo" & (k + 1) & " = @Campo" & (k + 1) & " "
                Comando.Parameters.AddWithValue("@Campo" & (k + 1), Campi(k).Text)
            End If
        Next
        If CodiceMagazzino.Text <> "" Then
            Condizione &= " and TabellaRighe.CodiceMagazzino = @CodiceMagazzino "
            Comando.Parameters.AddWithValue("@CodiceMagazzino", CodiceMagazzino.Text)
        End If

        ' The text is kept in g_Comando. Only document types with Evaso = 1 and lines with a code
        ' are read. A line is kept while OC + OF − evaded is above 0, with nulls counted as 0; for
        ' example, 10 + 0 − 4 = 6 keeps the line, while 10 evaded gives 0 and drops it. Each piece
        ' of Condizione starts with " and " and ends with a space, so it fits before ORDER BY.
        g_Comando = "Select TabellaDocumenti.Indice as IndiceDocumento, TabellaRighe.Indice as IndiceRiga, TabellaDocumenti.RagioneSociale, " &
                    "TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, TabellaDocumenti.SerieDocumento, TabellaDocumenti.DataDocumento, " &
                    "TabellaRighe.Codice, TabellaRighe.Descrizione, TabellaRighe.UM, TabellaRighe.Qta, TabellaRighe.OrdinaPerCliente, TabellaRighe.OrdinaAFornitore, " &
                    "TabellaRighe.TotaleEvasi, TabellaDocumenti.CodiceAnagrafica, TabellaRighe.CodiceMagazzino, TabellaRighe.Imponibile " &
                    "FROM ((TabellaRighe INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaRighe.IndiceDocumento) " &
                    "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " &
                    "LEFT JOIN TabellaArticoli ON TabellaArticoli.Codice = TabellaRighe.Codice " &
                    "WHERE TabellaParametriDocumenti.Evaso = 1 and TabellaRighe.Codice <> '' " &
                    "and IFNULL(TabellaRighe.OrdinaPerCliente, 0) + IFNULL(TabellaRighe.OrdinaAFornitore, 0) - IFNULL(TabellaRighe.TotaleEvasi, 0) > 0 " &
                    Condizione &
                    "ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice, TabellaRighe.Indice"
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' ExecuteReader needs ConnessioneDB to be open already; it is not opened here.
        Lettore = Comando.ExecuteReader()
        Do While Lettore.Read()
            ' A null date becomes "", null numbers become 0 through NumeroOZero, and column 15 is
            ' written empty here.
            GrigliaTemp.Rows.Add(Lettore("IndiceDocumento"), Lettore("IndiceRiga"), Lettore("RagioneSociale").ToString,
                                 Lettore("TipoDocumento").ToString, Lettore("NumeroDocumento").ToString, Lettore("SerieDocumento").ToString,
                                 If(IsDBNull(Lettore("DataDocumento")), "", FormatDateTime(CDate(Lettore("DataDocumento")), DateFormat.ShortDate)),
                                 Lettore("Codice").ToString, Lettore("Descrizione").ToString, Lettore("UM").ToString,
                                 NumeroOZero(Lettore("Qta")), NumeroOZero(Lettore("OrdinaPerCliente")), NumeroOZero(Lettore("OrdinaAFornitore")),
                                 NumeroOZero(Lettore("TotaleEvasi")), Lettore("CodiceAnagrafica").ToString, "", Lettore("CodiceMagazzino").ToString,
                                 NumeroOZero(Lettore("Imponibile")))
        Loop
        ' The reader is closed because a MySQL connection serves only one open reader at a time.
        Lettore.Close()
    End Sub

    ''' <summary>
    ''' DBNull gives 0 and any other value goes through CDbl; for example, a null TotaleEvasi reads
    ''' as 0.
    ''' </summary>
    Private Function NumeroOZero(ByVal Valore As Object) As Double
        If IsDBNull(Valore) Then Return 0
        Return CDbl(Valore)
    End Function

    ''' <summary>
    ''' Fallback of the Excel export: the same columns (document, codes, article, description,
    ''' quantity, OC, OF, amount) as a text file, one line per grid row, fields ended by ";".
    ''' </summary>
    Sub EsportaArticoliFileTXT()
        Dim Posizione As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_EvasioneArticoli"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        ' Cancelling the dialog leaves without writing a file.
        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Posizione = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = GrigliaEvasioneArticoli.RowCount
        ProgressBarMenu.Value = 0

        ' The StreamWriter below appends, so an existing file is deleted first; otherwise the new
        ' lines would follow its old content.
        If System.IO.File.Exists(Posizione) Then
            System.IO.File.Delete(Posizione)
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim SW As New StreamWriter(Posizione, True)

        ' Columns 2, 3, 4, 5, 6, 7, 8 and 11 are written in that order, each followed by ";", so
        ' every line ends with ";"; the quantities in columns 9 and 10 are not exported.
        For RigaCorrente As Integer = 0 To GrigliaEvasioneArticoli.RowCount - 1
            SW.WriteLine(GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(2).FormattedValue & ";" &
                         GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(3).FormattedValue & ";" &
                         GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(4).FormattedValue & ";" &
                         GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(5).FormattedValue & ";" &
                         GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(6).FormattedValue & ";" &
                         GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(7).FormattedValue & ";" &
                         GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(8).FormattedValue & ";" &
                         GrigliaEvasioneArticoli.Rows(RigaCorrente).Cells(11).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next

        ' Close flushes the buffered lines to the file.
        SW.Close()

        Me.Cursor = Cursors.Default

        MsgBox("Esportazione completata!", vbInformation)

        ' The timer resets the bar on its first tick.
        TimerProgressBarEsportazione.Start()

        Me.BringToFront()
    End Sub

    Private Sub Esporta_Click(sender As Object, e As EventArgs) Handles Esporta.Click
        EsportaArticoliFileExcel()
    End Sub

    ''' <summary>
    ''' The first tick zeroes the bar and stops the timer, so the tick runs once for each Start.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Puts the list into the local print table (TabellaStampa: 1 document, 2 party, 3 article,
    ''' 4 description, 5 unit, 6 OF, 7 OC, 8 amount, 9 document index) and shows the preview of
    ''' StampaEvasioneArticoli through TimerStampa, which closes the local connection again.
    ''' </summary>
    Private Sub Stampa_Click(sender As Object, e As EventArgs) Handles Stampa.Click
        Dim Rs As New System.Data.OleDb.OleDbCommand
        Dim RagioneSocialeDocumento As String
        Dim UMRiga As String

        If GrigliaEvasioneArticoli.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da stampare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        ' ConnessioneDBL is opened here and stays open for all the inserts below; g_ReportStampa
        ' names the report to show.
        ConnessioneDBL.Open()
        g_ReportStampa = "StampaEvasioneArticoli"

        ProgressBarMenu.Maximum = GrigliaEvasioneArticoli.RowCount
        ProgressBarMenu.Value = 0

        ' The print table is emptied first, so it holds only this list.
        g_Comando = "DELETE from TabellaStampa "
        Rs.CommandText = g_Comando
        Rs.Connection = ConnessioneDBL
        Rs.ExecuteNonQuery()

        For i As Integer = 0 To GrigliaEvasioneArticoli.RowCount - 1
            ' Party and unit are not columns of the list: they come from the read lines, found by
            ' document and line index.
            RagioneSocialeDocumento = ""
            UMRiga = ""
            ' For each list row, every GrigliaTemp row is scanned. The party is matched on the
            ' document index, and only when the row has a document text; the unit is matched on
            ' the line index. If several rows match, the last one wins; for example, line index 57
            ' takes the UM of the GrigliaTemp row whose column 1 is 57.
            For t As Integer = 0 To GrigliaTemp.RowCount - 1
                If ConvertiInStringa(GrigliaTemp.Rows(t).Cells(0).FormattedValue) = ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(0).FormattedValue) And GrigliaEvasioneArticoli.Rows(i).Cells(2).FormattedValue <> "" Then
                    RagioneSocialeDocumento = GrigliaTemp.Rows(t).Cells(2).FormattedValue
                End If
                If ConvertiInStringa(GrigliaTemp.Rows(t).Cells(1).FormattedValue) = ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(1).FormattedValue) And GrigliaEvasioneArticoli.Rows(i).Cells(1).FormattedValue <> "" Then
                    UMRiga = GrigliaTemp.Rows(t).Cells(9).FormattedValue
                End If
            Next

            ' Every value goes in as a quoted text literal passed through ConvertiInStringa, in
            ' the column order given in the summary.
            g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4, Descrizione5, Descrizione6, Descrizione7, Descrizione8, Descrizione9) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(2).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(RagioneSocialeDocumento) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(4).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(5).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(UMRiga) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(8).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(7).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(11).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(GrigliaEvasioneArticoli.Rows(i).Cells(0).FormattedValue) & "' "
            g_Comando = g_Comando & ")"
            Rs.CommandText = g_Comando
            Rs.ExecuteNonQuery()

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next
        Rs.Dispose()

        ' The preview is shown from TimerStampa, which closes ConnessioneDBL again.
        TimerStampa.Start()
    End Sub

    ''' <summary>
    ''' Proposes to evade the whole remaining quantity (OC + OF) of every listed line.
    ''' </summary>
    Private Sub EvadiTuttiVisualizzati_Click(sender As Object, e As EventArgs) Handles EvadiTuttiVisualizzati.Click
        For Riga As Integer = 0 To GrigliaEvasioneArticoli.RowCount - 1
            ' Rows without a document index are skipped.
            If GrigliaEvasioneArticoli.Rows(Riga).Cells(0).FormattedValue <> "" Then
                ' For example, OC 5 and OF 0 give 5, which is written with g_DecimaliQta decimals;
                ' when the remainder is 0 or less, the cell keeps its value.
                Dim Residuo As Double = ConvertiInNumero(GrigliaEvasioneArticoli.Rows(Riga).Cells(7).FormattedValue) + ConvertiInNumero(GrigliaEvasioneArticoli.Rows(Riga).Cells(8).FormattedValue)
                If Residuo > 0 Then GrigliaEvasioneArticoli.Rows(Riga).Cells(9).Value = FormatNumber(Residuo, g_DecimaliQta)
            End If
        Next
        GrigliaEvasioneArticoli.ClearSelection()
    End Sub

    ''' <summary>
    ''' Closes every listed line as evaded, with no new document: the remaining quantity of each
    ''' line is evaded as by "Evadi".
    ''' </summary>
    Private Sub ImpostaComeEvasi_Click(sender As Object, e As EventArgs) Handles ImpostaComeEvasi.Click
        ' The "Read" licence type cannot change data.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        If GrigliaEvasioneArticoli.RowCount = 0 Then
            MsgBox("Nessun articolo visualizzato, impossibile eseguire l'operazione!", MsgBoxStyle.Critical)
            Exit Sub
        End If
        If MsgBox("Impostare come evasi tutti gli articoli visualizzati?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

        ' Column 9 is filled first, so Evadi finds the full remaining quantity on every row;
        ' Aggiorna then reads the list again.
        EvadiTuttiVisualizzati_Click(sender, e)
        Evadi()
        Aggiorna()
        MsgBox("Procedura eseguita correttamente!", MsgBoxStyle.Information)
    End Sub

    Private Sub GrigliaEvasioneArticoli_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaEvasioneArticoli.CellValueChanged
        ' Quantities written by the code (Evadi tutti) stay in the cell being edited.
        MantieniValoreCellaInModifica(GrigliaEvasioneArticoli, e)
    End Sub

    Private Sub GrigliaEvasioneArticoli_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles GrigliaEvasioneArticoli.CellBeginEdit
        ModificaSoloConFocus(GrigliaEvasioneArticoli, e)
    End Sub

    Private Sub GrigliaEvasioneArticoli_GotFocus(sender As Object, e As EventArgs) Handles GrigliaEvasioneArticoli.GotFocus
        ModificaAllIngresso(GrigliaEvasioneArticoli)
    End Sub

End Class
