' Shows a grouped summary of the Enasarco amounts on documents. A filtered MySQL query fills
' GrigliaTemp through data binding. ElaboraDatiGrigliaTEMP then rewrites those rows into Griglia
' as one bold header row per CodiceAnagrafica, followed by one row per document, while summing the
' six total labels. Each filter handler (year, quarter, from/to dates, company name, paid/unpaid)
' ends in AggiornaGriglia, which rebuilds both grids from the database; DimensionaGriglia must run
' first because the rewrite addresses Griglia by column positions 0–7. Clicking column 6 of a
' document row toggles EnasarcoPagato in the database, a double-click opens the document in
' F_Documenti, and the grid can be exported to xlsx or, after an Excel failure, to a
' semicolon-separated text file.
Imports MySql.Data.MySqlClient

Public Class F_Enasarco
    ''' <summary>
    ''' Set by Griglia_DoubleClick before opening F_Documenti. The next Activated reloads the grid
    ''' once and then clears the flag, so changes made in the document form appear on return.
    ''' </summary>
    Dim AggiornaGrigliaInActivated As Boolean
    ''' <summary>
    ''' Guard for Griglia_Click. It is set True once a column-6 click has been handled, so any
    ''' further Click before the next mouse press only clears the selection; Griglia_MouseDown
    ''' resets it on every new press.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    ''' <summary>
    ''' Description column, kept at form level because ElaboraDatiGrigliaTEMP changes its width
    ''' after the grid has been filled.
    ''' </summary>
    Dim Column1 As New DataGridViewTextBoxColumn

    ''' <summary>
    ''' Reads ResizeForm.ini in the shared folder, under a section named after the form. Full = "No"
    ''' applies the stored Width and Height and centres the form with integer division; Full = "Si"
    ''' maximizes it; a missing file or any other value keeps the designer size. Example: a working
    ''' area 1920 wide and a form 1000 wide give Left = 960 - 500 = 460.
    ''' </summary>
    Private Sub F_Enasarco_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "No" Then
                Width = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Width", "", False))
                Height = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Height", "", False))
                Top = My.Computer.Screen.WorkingArea.Height \ 2 - Height \ 2
                Left = My.Computer.Screen.WorkingArea.Width \ 2 - Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "Si" Then
                WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the restore globals so that a later opening does not jump to a row from this session,
    ''' then hands the current size and state to SalvaDimensioniDelForm, the counterpart of what
    ''' Shown reads.
    ''' </summary>
    Private Sub F_Enasarco_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        g_RigaSelezionataEnasarco = 0
        g_PrimaRigaVisualizzata = 0
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    ''' <summary>
    ''' Runs on every activation, including the return from F_Documenti. Errors are ignored so that
    ''' a stored index beyond the reloaded grid cannot stop the remaining steps. Zero means nothing
    ''' stored, so row 0 is never restored.
    ''' </summary>
    Private Sub F_Enasarco_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        On Error Resume Next
        If AggiornaGrigliaInActivated = True Then
            AggiornaGriglia()
            AggiornaGrigliaInActivated = False
        End If
        ' Each global is consumed once and reset to 0, so later activations, for example after a
        ' message box closes, do not restore again.
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If
        If g_RigaSelezionataEnasarco <> 0 Then
            Griglia.Focus()
            Griglia.Rows(g_RigaSelezionataEnasarco).Selected = True
            ' Indice mirrors hidden column 7 of the restored row, which is the document index
            ' Griglia_DoubleClick reads.
            Indice.Text = Griglia.Rows(g_RigaSelezionataEnasarco).Cells(0).FormattedValue
            Griglia.Focus()
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Order matters: the columns are created by DimensionaGriglia before AggiornaGriglia writes
    ''' into them by index, and the company list is loaded (with its text cleared) before the first
    ''' query, so the name filter starts empty.
    ''' </summary>
    Private Sub F_Enasarco_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If g_IconaFormImposta = True Then Icon = g_IconaForm

        Text = "BelneNix" & "    -    Riepilogo Enasarco"

        ' Imposto il carattere delle GRIGLIE...
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        CaselleDiControlloGriglia(Griglia)

        GrigliaTemp.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTemp.DefaultCellStyle.ForeColor = Color.Black

        ' The blank first entry lets the user drop the year filter; choosing it clears both dates
        ' in Anno_SelectedIndexChanged.
        Anno.Items.Add("")
        For I = -1 To 10
            Anno.Items.Add(Year(Now) - I)
        Next

        DimensionaGriglia()
        ' Dal is then set to 1 January of the current year and Al stays empty, so the first query
        ' uses the "from only" branch of AggiornaGrigliaTEMP.
        CaricaAnagrafiche()

        ' Vado ad impostare l'inizio del periodo all'anno corrente
        Dal.Text = "01/01/" & Now.Year

        ' Carico la griglia
        AggiornaGriglia()

        ' Tolgo la selezione
        Griglia.ClearSelection()
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears only the document index; it is called on Escape and when the selection becomes empty.
    ''' </summary>
    Sub PulisciCampiGriglia()
        Indice.Text = ""
    End Sub

    ''' <summary>
    ''' Fills the Anagrafica list with each distinct RagioneSociale found in documents with Indice
    ''' &gt; 0, sorted, skipping NULL and empty names. The reader runs on the shared ConnessioneDB
    ''' and is closed before returning, because a MySQL connection allows one open reader and
    ''' AggiornaGrigliaTEMP uses the same connection next.
    ''' </summary>
    Sub CaricaAnagrafiche()
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ' carica l'anagrafica
        Anagrafica.Text = ""
        Anagrafica.Items.Clear()
        g_Comando = " select RagioneSociale from TabellaDocumenti where Indice > 0 group by RagioneSociale ORDER by RagioneSociale "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        If Lettore.HasRows Then
            Do While Lettore.Read
                If Not IsDBNull(Lettore("RagioneSociale")) Then
                    If Lettore("RagioneSociale") <> "" Then
                        Anagrafica.Items.Add(Lettore("RagioneSociale"))
                    End If
                End If
            Loop
        End If
        Lettore.Close()

    End Sub

    ''' <summary>
    ''' Builds eight unbound columns. They are 0 group code, 1 description (Column1), and 2 and 3
    ''' amount and taxable base for rows whose DocumentoDaTerzi is not 1. Then come 4 and 5, the
    ''' same for rows with DocumentoDaTerzi = 1, 6 the paid check box and 7 the hidden document
    ''' index. ElaboraDatiGrigliaTEMP, Griglia_Click and both exports rely on these positions.
    ''' </summary>
    Sub DimensionaGriglia()
        Griglia.Visible = False
        ' Dimensiono la griglia...
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ' TYPEDATE
        Dim Typedate As New DataGridViewTextBoxColumn()
        Typedate.HeaderText = " "
        Typedate.Width = 80

        Column1.HeaderText = " "
        ' Fill mode makes this column take the width left by the fixed ones; 702 is the starting
        ' width that ElaboraDatiGrigliaTEMP switches with 685.
        Column1.Width = 702
        Column1.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' USCITA
        Dim USCITA As New DataGridViewTextBoxColumn()
        USCITA.HeaderText = " "
        USCITA.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        USCITA.Width = 90

        ' su imponibile dare
        Dim Column3 As New DataGridViewTextBoxColumn()
        Column3.HeaderText = " "
        Column3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column3.DefaultCellStyle.ForeColor = Color.DarkGray
        Column3.Width = 90

        ' INGRESSO
        Dim INGRESSO As New DataGridViewTextBoxColumn()
        INGRESSO.HeaderText = " "
        INGRESSO.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        INGRESSO.Width = 90

        ' su imponibile avere
        Dim Column5 As New DataGridViewTextBoxColumn()
        Column5.HeaderText = " "
        Column5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column5.DefaultCellStyle.ForeColor = Color.DarkGray
        Column5.Width = 90

        ' pagato
        Dim COLONNACHECKBOX As New DataGridViewCheckBoxColumn()
        COLONNACHECKBOX.HeaderText = " "
        COLONNACHECKBOX.Width = 30

        ' Data di riferimento
        Dim Column6 As New DataGridViewTextBoxColumn()
        Column6.HeaderText = " "
        Column6.Width = 100

        ' inserisco nella griglia...
        Griglia.Columns.Insert(0, Typedate)
        Griglia.Columns.Insert(1, Column1)
        Griglia.Columns.Insert(2, USCITA)
        Griglia.Columns.Insert(3, Column3)
        Griglia.Columns.Insert(4, INGRESSO)
        Griglia.Columns.Insert(5, Column5)
        Griglia.Columns.Insert(6, COLONNACHECKBOX)
        Griglia.Columns.Insert(7, Column6)
        ' Column 7 holds the document index, read by clicks, double-clicks and the totals logic
        ' but never shown.
        Griglia.Columns(7).Visible = False

        ' Sorting is disabled on every column because any sort would separate header rows from the
        ' document rows listed under them.
        For I = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Griglia.Visible = True
    End Sub
    ''' <summary>
    ''' Loads the filtered documents into GrigliaTemp. AutoGenerateColumns is off and 21 bound
    ''' columns are inserted at fixed positions 0–20, because ElaboraDatiGrigliaTEMP reads cells by
    ''' those indexes (7 code, 10 Enasarco amount, 15 paid flag, 19 taxable base and so on). Adding
    ''' or reordering a column here shifts every reader.
    ''' </summary>
    Sub AggiornaGrigliaTEMP()
        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.RowCount = 1
        GrigliaTemp.CurrentCell = Nothing
        GrigliaTemp.ColumnCount = 0
        GrigliaTemp.Refresh()

        GrigliaTemp.AutoGenerateColumns = False

        ' Only documents whose associated parameters create a credit or a debit and have
        ' AbilitaEnasarco = 1 are listed.
        Dim Sql As String = "Select * FROM TabellaDocumenti " & _
                            "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " & _
                            "Where (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) " & _
                            "and AbilitaEnasarco = 1  "

        ' Three branches cover the valid-date combinations: both dates give a closed range on
        ' DataRiferimentoEnasarco, Dal alone gives ">=", and Al alone gives "<=". With neither
        ' date, no date condition is added. "=" binds tighter than "And", so each test is the Dal
        ' check And (the Al check compared with True or False). Example: Dal "01/04/Y" and an
        ' empty Al match only the second branch.
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) = True Then
            Sql = Sql & " and TabellaDocumenti.DataRiferimentoEnasarco >= '" & _
                        ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' " & _
                        "and TabellaDocumenti.DataRiferimentoEnasarco <= '" & _
                        ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "'"
        End If
        If IsDateCris(Dal.Text) And IsDateCris(Al.Text) = False Then
            Sql = Sql & " and TabellaDocumenti.DataRiferimentoEnasarco >= '" & _
                        ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If
        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) Then
            Sql = Sql & " and TabellaDocumenti.DataRiferimentoEnasarco <= '" & _
                        ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        ' The name filter is a parameter wrapped in %, so it matches any RagioneSociale containing
        ' the text. This condition and the AddWithValue below use the same test and must stay
        ' paired, or the query names @RagioneSociale with no value.
        If Anagrafica.Text <> "" Then
            Sql = Sql & " and TabellaDocumenti.RagioneSociale like @RagioneSociale "
        End If

        ' The two check boxes are kept exclusive by their MouseUp handlers; with neither checked,
        ' paid and unpaid rows are both listed. A NULL EnasarcoPagato counts as unpaid.
        If SoloNonPagate.Checked Then Sql = Sql & " and (TabellaDocumenti.EnasarcoPagato = 0 or TabellaDocumenti.EnasarcoPagato IS NULL) "
        If SoloPagate.Checked Then Sql = Sql & " and TabellaDocumenti.EnasarcoPagato = 1 "

        ' Ordering by RagioneSociale keeps a company's documents adjacent, which
        ' ElaboraDatiGrigliaTEMP needs because it opens a new group whenever the code in cell 7
        ' changes from one row to the next.
        Sql = Sql & " ORDER BY RagioneSociale, DataDocumento Desc, TipoDocumento, NumeroDocumento Desc "

        Try
            ' The DataSet and adapter are local; only the table's DefaultView stays referenced,
            ' through the grid's DataSource.
            Dim DB As New DataSet
            Dim DBAdapter As New MySqlDataAdapter(Sql, ConnessioneDB)
            If Anagrafica.Text <> "" Then DBAdapter.SelectCommand.Parameters.AddWithValue("@RagioneSociale", "%" & Anagrafica.Text & "%")

            ' Carico i dati...
            DBAdapter.Fill(DB, "TabellaDocumenti")

            Dim COL_Indice As New DataGridViewTextBoxColumn()
            COL_Indice.DataPropertyName = "Indice"
            COL_Indice.HeaderText = "Indice"
            COL_Indice.Name = "Indice"
            COL_Indice.Width = 50

            Dim COL_CodiceDoc As New DataGridViewTextBoxColumn()
            COL_CodiceDoc.DataPropertyName = "CodiceDocumento"
            COL_CodiceDoc.HeaderText = "Codice"
            COL_CodiceDoc.Name = "CodiceDocumento"
            COL_CodiceDoc.Width = 50

            Dim COL_TipoDoc As New DataGridViewTextBoxColumn()
            COL_TipoDoc.DataPropertyName = "TipoDocumento"
            COL_TipoDoc.HeaderText = "Tipo"
            COL_TipoDoc.Name = "TipoDocumento"
            COL_TipoDoc.Width = 150

            Dim COL_NrDoc As New DataGridViewTextBoxColumn()
            COL_NrDoc.DataPropertyName = "NumeroDocumento"
            COL_NrDoc.HeaderText = "N°"
            COL_NrDoc.Name = "NumeroDocumento"
            COL_NrDoc.Width = 50

            Dim COL_SerieDoc As New DataGridViewTextBoxColumn()
            COL_SerieDoc.DataPropertyName = "SerieDocumento"
            COL_SerieDoc.HeaderText = "S."
            COL_SerieDoc.Name = "SerieDocumento"
            COL_SerieDoc.Width = 30

            Dim COL_DataDoc As New DataGridViewTextBoxColumn()
            COL_DataDoc.DataPropertyName = "DataDocumento"
            COL_DataDoc.HeaderText = "Data"
            COL_DataDoc.Name = "DataDocumento"
            COL_DataDoc.Width = 100

            Dim COL_IndiceAnagrafica As New DataGridViewTextBoxColumn()
            COL_IndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
            COL_IndiceAnagrafica.HeaderText = "IndiceAnagrafica"
            COL_IndiceAnagrafica.Name = "IndiceAnagrafica"
            COL_IndiceAnagrafica.Width = 100

            Dim COL_CodiceAnagrafica As New DataGridViewTextBoxColumn()
            COL_CodiceAnagrafica.DataPropertyName = "CodiceAnagrafica"
            COL_CodiceAnagrafica.HeaderText = "CodiceAnagrafica"
            COL_CodiceAnagrafica.Name = "CodiceAnagrafica"
            COL_CodiceAnagrafica.Width = 100

            Dim COL_RagioneSociale As New DataGridViewTextBoxColumn()
            COL_RagioneSociale.DataPropertyName = "RagioneSociale"
            COL_RagioneSociale.HeaderText = "RagioneSociale"
            COL_RagioneSociale.Name = "RagioneSociale"
            COL_RagioneSociale.Width = 200

            Dim COL_PercentualeEnasarco As New DataGridViewTextBoxColumn()
            COL_PercentualeEnasarco.DataPropertyName = "PercentualeEnasarco"
            COL_PercentualeEnasarco.HeaderText = "%"
            COL_PercentualeEnasarco.Name = "PercentualeEnasarco"
            COL_PercentualeEnasarco.Width = 50

            Dim COL_TotaleEnasarco As New DataGridViewTextBoxColumn()
            COL_TotaleEnasarco.DataPropertyName = "TotaleEnasarco"
            COL_TotaleEnasarco.HeaderText = "TotaleEnasarco"
            COL_TotaleEnasarco.Name = "TotaleEnasarco"
            COL_TotaleEnasarco.Width = 100

            Dim COL_DocumentoDaTerzi As New DataGridViewTextBoxColumn()
            COL_DocumentoDaTerzi.DataPropertyName = "DocumentoDaTerzi"
            COL_DocumentoDaTerzi.HeaderText = "DaTerzi"
            COL_DocumentoDaTerzi.Name = "DocumentoDaTerzi"
            COL_DocumentoDaTerzi.Width = 100

            Dim COL_Riferimento As New DataGridViewTextBoxColumn()
            COL_Riferimento.DataPropertyName = "Riferimento"
            COL_Riferimento.HeaderText = "Riferimento"
            COL_Riferimento.Name = "Riferimento"
            COL_Riferimento.Width = 100

            Dim COL_NumeroRiferimento As New DataGridViewTextBoxColumn()
            COL_NumeroRiferimento.DataPropertyName = "NumeroRiferimento"
            COL_NumeroRiferimento.HeaderText = "NumeroRiferimento"
            COL_NumeroRiferimento.Name = "NumeroRiferimento"
            COL_NumeroRiferimento.Width = 100

            Dim COL_DataRiferimento As New DataGridViewTextBoxColumn()
            COL_DataRiferimento.DataPropertyName = "DataRiferimento"
            COL_DataRiferimento.HeaderText = "DataRiferimento"
            COL_DataRiferimento.Name = "DataRiferimento"
            COL_DataRiferimento.Width = 100

            Dim COL_EnasarcoPagato As New DataGridViewTextBoxColumn()
            COL_EnasarcoPagato.DataPropertyName = "EnasarcoPagato"
            COL_EnasarcoPagato.HeaderText = "EnasarcoPagato"
            COL_EnasarcoPagato.Name = "EnasarcoPagato"
            COL_EnasarcoPagato.Width = 100

            Dim COL_PartitaIva As New DataGridViewTextBoxColumn()
            COL_PartitaIva.DataPropertyName = "PartitaIva"
            COL_PartitaIva.HeaderText = "PartitaIva"
            COL_PartitaIva.Name = "PartitaIva"
            COL_PartitaIva.Width = 100

            Dim COL_CreaCredito As New DataGridViewTextBoxColumn()
            COL_CreaCredito.DataPropertyName = "CreaCredito"
            COL_CreaCredito.HeaderText = "CreaCredito"
            COL_CreaCredito.Name = "CreaCredito"
            COL_CreaCredito.Width = 100

            Dim COL_CreaDebito As New DataGridViewTextBoxColumn()
            COL_CreaDebito.DataPropertyName = "CreaDebito"
            COL_CreaDebito.HeaderText = "CreaDebito"
            COL_CreaDebito.Name = "CreaDebito"
            COL_CreaDebito.Width = 100

            Dim COL_TotaleImponibileEnasarco As New DataGridViewTextBoxColumn()
            COL_TotaleImponibileEnasarco.DataPropertyName = "TotaleImponibileEnasarco"
            COL_TotaleImponibileEnasarco.HeaderText = "TotaleImponibileEnasarco"
            COL_TotaleImponibileEnasarco.Name = "TotaleImponibileEnasarco"
            COL_TotaleImponibileEnasarco.Width = 100

            Dim COL_DataRiferimentoEnasarco As New DataGridViewTextBoxColumn()
            COL_DataRiferimentoEnasarco.DataPropertyName = "DataRiferimentoEnasarco"
            COL_DataRiferimentoEnasarco.HeaderText = "DataRiferimentoEnasarco"
            COL_DataRiferimentoEnasarco.Name = "DataRiferimentoEnasarco"
            COL_DataRiferimentoEnasarco.Width = 100

            ' Dimensiono la griglia...
            GrigliaTemp.Columns.Insert(0, COL_Indice)
            GrigliaTemp.Columns.Insert(1, COL_CodiceDoc)
            GrigliaTemp.Columns.Insert(2, COL_TipoDoc)
            GrigliaTemp.Columns.Insert(3, COL_NrDoc)
            GrigliaTemp.Columns.Insert(4, COL_SerieDoc)
            GrigliaTemp.Columns.Insert(5, COL_DataDoc)
            GrigliaTemp.Columns.Insert(6, COL_IndiceAnagrafica)
            GrigliaTemp.Columns.Insert(7, COL_CodiceAnagrafica)
            GrigliaTemp.Columns.Insert(8, COL_RagioneSociale)
            GrigliaTemp.Columns.Insert(9, COL_PercentualeEnasarco)
            GrigliaTemp.Columns.Insert(10, COL_TotaleEnasarco)
            GrigliaTemp.Columns.Insert(11, COL_DocumentoDaTerzi)
            GrigliaTemp.Columns.Insert(12, COL_Riferimento)
            GrigliaTemp.Columns.Insert(13, COL_NumeroRiferimento)
            GrigliaTemp.Columns.Insert(14, COL_DataRiferimento)
            GrigliaTemp.Columns.Insert(15, COL_EnasarcoPagato)
            GrigliaTemp.Columns.Insert(16, COL_PartitaIva)
            GrigliaTemp.Columns.Insert(17, COL_CreaCredito)
            GrigliaTemp.Columns.Insert(18, COL_CreaDebito)
            GrigliaTemp.Columns.Insert(19, COL_TotaleImponibileEnasarco)
            GrigliaTemp.Columns.Insert(20, COL_DataRiferimentoEnasarco)

            ' Binding the DataView fills the pre-built columns through their DataPropertyName.
            GrigliaTemp.DataSource = DB.Tables("TabellaDocumenti").DefaultView

        Catch myerror As Exception
            ' On failure the message is shown and GrigliaTemp is left without a data source, so
            ' the rewrite works on whatever rows it reports.
            MessageBox.Show(myerror.Message)
        Finally
        End Try
        GrigliaTemp.ClearSelection()
    End Sub

    ''' <summary>
    ''' The single refresh path used by every filter: it empties Griglia, reloads GrigliaTemp from
    ''' the database and, when there are rows, rewrites them into Griglia. Selections are cleared at
    ''' the end so that no row starts selected.
    ''' </summary>
    Sub AggiornaGriglia()
        Griglia.RowCount = 0
        Griglia.Rows.Clear()
        AggiornaGrigliaTEMP()
        If GrigliaTemp.RowCount > 0 Then ElaboraDatiGrigliaTEMP()
        Griglia.ClearSelection()
        GrigliaTemp.ClearSelection()
    End Sub

    ''' <summary>
    ''' Walks GrigliaTemp in query order and builds Griglia. When cell 7 (the company code) differs
    ''' from the previous row, the group just ended has its totals written into its header row, and
    ''' a new bold header is added with the code, the company name and the P.Iva. Every source row
    ''' then adds one document row. Errors are ignored statement by statement.
    ''' </summary>
    Sub ElaboraDatiGrigliaTEMP()
        On Error Resume Next

        Dim M As Integer
        ' Despite its name, this holds the previous row's cell 7 (CodiceAnagrafica), the grouping
        ' key.
        Dim TipoDocumentoPrecedente As String = ""
        Dim NuovoTipoDocumento As Boolean = True
        ' Row index of the current group's header, where the group totals are written.
        Dim IndiceRigaTotale As Integer = 0
        Dim TotaleOutputCorrente As Double = 0
        Dim TotaleInputCorrente As Double = 0
        ' These four sums run over one whole group and feed its header row; the other Corrente
        ' values are per-row amounts, reset at the top of each iteration and added to the labels
        ' at its end.
        Dim TotaleEnasarcoCorrente As Double = 0
        Dim TotaleImponibileCorrente As Double = 0
        Dim TotaleEnasarcoInputCorrente As Double = 0
        Dim TotaleImponibileInputCorrente As Double = 0
        Dim TotaleSaldatoOutputCorrente As Double = 0
        Dim TotaleSaldatoInputCorrente As Double = 0
        Dim TotaleDaSaldareOutputCorrente As Double = 0
        Dim TotaleDaSaldareInputCorrente As Double = 0

        ' The six labels are rebuilt from zero by adding each row's amounts further down.
        TotaleUscita.Text = ""
        TotaleUscitaSaldato.Text = ""
        TotaleUscitaDaSaldare.Text = ""
        TotaleIngresso.Text = ""
        TotaleIngressoSaldato.Text = ""
        TotaleIngressoDaSaldare.Text = ""

        ' riempimento dati nella griglia
        For M = 0 To GrigliaTemp.RowCount - 1
            TotaleInputCorrente = 0
            TotaleOutputCorrente = 0
            TotaleDaSaldareOutputCorrente = 0
            TotaleSaldatoOutputCorrente = 0
            TotaleDaSaldareInputCorrente = 0
            TotaleSaldatoInputCorrente = 0

            ' vedo se il tipo precedente è diverso dall'attuale
            ' se è diverso memorizzo in griglia i totali
            ' del gruppo precedente e li azzero...
            If TipoDocumentoPrecedente = GrigliaTemp.Rows(M).Cells(7).FormattedValue Then
                NuovoTipoDocumento = False
            Else
                NuovoTipoDocumento = True
                ' A total of zero leaves the header cell blank instead of showing 0.
                If TotaleEnasarcoCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(2).Value = FormatNumber(TotaleEnasarcoCorrente, g_DecimaliValuta) & " €"
                If TotaleImponibileCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(3).Value = FormatNumber(TotaleImponibileCorrente, g_DecimaliValuta) & " €"
                If TotaleEnasarcoInputCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(4).Value = FormatNumber(TotaleEnasarcoInputCorrente, g_DecimaliValuta) & " €"
                If TotaleImponibileInputCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(5).Value = FormatNumber(TotaleImponibileInputCorrente, g_DecimaliValuta) & " €"

                TotaleEnasarcoCorrente = 0
                TotaleEnasarcoInputCorrente = 0
                TotaleImponibileCorrente = 0
                TotaleImponibileInputCorrente = 0
                IndiceRigaTotale = 0
            End If

            ' Header rows get no value in column 7, which is how Griglia_Click,
            ' Griglia_DoubleClick and the label totals tell them apart from document rows.
            If NuovoTipoDocumento = True Then
                Griglia.Rows.Add()
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = GrigliaTemp.Rows(M).Cells(7).FormattedValue
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(M).Cells(8).FormattedValue & " - P.Iva " & GrigliaTemp.Rows(M).Cells(16).FormattedValue
                Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = Color.WhiteSmoke

                ' Formattazione della riga dei Totali
                Griglia(0, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia(1, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia(3, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia(4, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia(5, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                IndiceRigaTotale = Griglia.RowCount - 1

                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = False
                ' Column 6 of a header row becomes a plain text cell, so no check box is shown or
                ' toggled there and the exports see a non-Boolean ValueType.
                Griglia(6, Griglia.RowCount - 1) = New DataGridViewTextBoxCell
                ' Mono's cell setter inserts instead of replacing: the checkbox, pushed into Indice (7), made Griglia_Click ask here.
                If Type.GetType("Mono.Runtime") IsNot Nothing Then Griglia.Rows(Griglia.RowCount - 1).Cells.RemoveAt(7)
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = ""
            End If

            ' One document row for each source row, in query order.
            Griglia.Rows.Add()
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ""
            Griglia(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Regular)

            ' Documents from third parties (cell 11 = 1) go to columns 4 and 5 in red and are
            ' described by their reference, number and date. The others go to columns 2 and 3 in
            ' green, with their own type, number, series and date. Both append the Enasarco
            ' reference date from cell 20.
            If GrigliaTemp.Rows(M).Cells(11).FormattedValue = 1 Then
                ' nota che da il totale con il segno -
                ' questo campo è sempre negativo nella GrigliaTemp...
                ' è da errori di compilazione del 0x delle version <= 6.6.7
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(M).Cells(12).FormattedValue & _
                                                                     " N° " & GrigliaTemp.Rows(M).Cells(13).FormattedValue & " del " & _
                                                                     GrigliaTemp.Rows(M).Cells(14).FormattedValue & "  » rif. Enasarco " & _
                                                                     GrigliaTemp.Rows(M).Cells(20).FormattedValue
                Griglia(4, Griglia.RowCount - 1).Style.ForeColor = Color.Red

                ' The sign comes from the flag, not from the stored amount, which is taken as an
                ' absolute value. CreaDebito = 1 shows the amount positive and adds it; otherwise
                ' it shows "-" and subtracts. Example: 50 with the flag and 20 without give a
                ' header total of 50 - 20 = 30.
                If GrigliaTemp.Rows(M).Cells(18).FormattedValue = 1 Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleEnasarcoInputCorrente = TotaleEnasarcoInputCorrente + System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue))

                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleImponibileInputCorrente = TotaleImponibileInputCorrente + System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue))

                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = "-" & FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleEnasarcoInputCorrente = TotaleEnasarcoInputCorrente - System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue))

                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = "-" & FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleImponibileInputCorrente = TotaleImponibileInputCorrente - System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue))

                End If
            Else
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(M).Cells(2).FormattedValue & _
                                                                     " N° " & GrigliaTemp.Rows(M).Cells(3).FormattedValue & GrigliaTemp.Rows(M).Cells(4).FormattedValue & " del " & _
                                                                     GrigliaTemp.Rows(M).Cells(5).FormattedValue & "  » rif. Enasarco " & _
                                                                     GrigliaTemp.Rows(M).Cells(20).FormattedValue
                Griglia(2, Griglia.RowCount - 1).Style.ForeColor = Color.Green

                ' Same rule for the other documents with CreaCredito: a stored -50 with
                ' CreaCredito = 1 shows 50 and adds 50 to the group total.
                If GrigliaTemp.Rows(M).Cells(17).FormattedValue = 1 Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleEnasarcoCorrente = TotaleEnasarcoCorrente + System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue))

                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleImponibileCorrente = TotaleImponibileCorrente + System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue))
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "-" & FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleEnasarcoCorrente = TotaleEnasarcoCorrente - System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(10).FormattedValue))

                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = "-" & FormatNumber(System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleImponibileCorrente = TotaleImponibileCorrente - System.Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(M).Cells(19).FormattedValue))

                End If
            End If

            ' Column 6 takes the numeric EnasarcoPagato, so the box is ticked for 1; column 7 gets
            ' the document index from cell 0.
            Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = ConvertiInNumero(GrigliaTemp.Rows(M).Cells(15).FormattedValue)
            Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = GrigliaTemp.Rows(M).Cells(0).FormattedValue ' l'indice

            ' Label amounts are read back from the formatted cells. A row with an amount in column
            ' 2 counts toward Uscita, otherwise toward Ingresso; paid rows (1) go to Saldato and
            ' all others to DaSaldare. Example: a paid row showing 50 in column 2 adds 50 to
            ' TotaleUscita and TotaleUscitaSaldato and 0 to TotaleUscitaDaSaldare.
            If Griglia.Rows(Griglia.RowCount - 1).Cells(7).FormattedValue <> "" Then
                If Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = 1 Then
                    If Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue <> "" Then
                        TotaleSaldatoOutputCorrente = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue)
                    Else
                        TotaleSaldatoInputCorrente = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(4).FormattedValue)
                    End If
                Else
                    If Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue <> "" Then
                        TotaleDaSaldareOutputCorrente = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue)
                    Else
                        TotaleDaSaldareInputCorrente = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(4).FormattedValue)
                    End If
                End If
                TotaleOutputCorrente = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue)
                TotaleInputCorrente = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(4).FormattedValue)
            End If

            ' The last row has no following row to trigger the write, so the final group's totals
            ' are written here.
            If M = GrigliaTemp.RowCount - 1 Then
                If TotaleEnasarcoCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(2).Value = FormatNumber(TotaleEnasarcoCorrente, g_DecimaliValuta) & " €"
                If TotaleEnasarcoInputCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(4).Value = FormatNumber(TotaleEnasarcoInputCorrente, g_DecimaliValuta) & " €"
                If TotaleImponibileCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(3).Value = FormatNumber(TotaleImponibileCorrente, g_DecimaliValuta) & " €"
                If TotaleImponibileInputCorrente <> 0 Then Griglia.Rows(IndiceRigaTotale).Cells(5).Value = FormatNumber(TotaleImponibileInputCorrente, g_DecimaliValuta) & " €"
            End If

            TipoDocumentoPrecedente = GrigliaTemp.Rows(M).Cells(7).FormattedValue

            ' Each label is read back as a number, increased by this row's amount and written
            ' again, so the label text serves as the running sum.
            TotaleUscita.Text = ConvertiInNumeroPerDB(TotaleUscita.Text) + TotaleOutputCorrente
            TotaleUscitaSaldato.Text = ConvertiInNumeroPerDB(TotaleUscitaSaldato.Text) + TotaleSaldatoOutputCorrente
            TotaleUscitaDaSaldare.Text = ConvertiInNumeroPerDB(TotaleUscitaDaSaldare.Text) + TotaleDaSaldareOutputCorrente

            TotaleIngresso.Text = ConvertiInNumeroPerDB(TotaleIngresso.Text) + TotaleInputCorrente
            TotaleIngressoSaldato.Text = ConvertiInNumeroPerDB(TotaleIngressoSaldato.Text) + TotaleSaldatoInputCorrente
            TotaleIngressoDaSaldare.Text = ConvertiInNumeroPerDB(TotaleIngressoDaSaldare.Text) + TotaleDaSaldareInputCorrente
        Next

        ' With more than 25 rows, the description column is made 17 pixels narrower.
        If Griglia.RowCount > 25 Then
            Column1.Width = 685
        Else
            Column1.Width = 702
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' A blank year clears the dates and the quarter. Otherwise the selected quarter limits the
    ''' range within the year, and with no quarter the whole year is used. Example: "3° Trimestre"
    ''' with year Y gives 01/07/Y to 30/09/Y. A quarter text outside the four cases leaves both
    ''' dates unchanged.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged
        Dim Op As String

        If Anno.Text = "" Then
            Dal.Text = ""
            Al.Text = ""
            Trimestre.Text = ""
        Else
            If Trimestre.Text <> "" Then
                Op = Trimestre.Text
                Select Case Op
                    Case "1° Trimestre"
                        Dal.Text = "01/01/" & Anno.Text
                        Al.Text = "31/03/" & Anno.Text
                    Case "2° Trimestre"
                        Dal.Text = "01/04/" & Anno.Text
                        Al.Text = "30/06/" & Anno.Text
                    Case "3° Trimestre"
                        Dal.Text = "01/07/" & Anno.Text
                        Al.Text = "30/09/" & Anno.Text
                    Case "4° Trimestre"
                        Dal.Text = "01/10/" & Anno.Text
                        Al.Text = "31/12/" & Anno.Text
                End Select
            Else
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            End If
        End If

        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Passes the current date to F_Calendario through g_DataSelezionata and reads the choice back
    ''' from the same global after the modal dialog closes; an empty result keeps the old text. The
    ''' grid is refreshed even when nothing changed.
    ''' </summary>
    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Marks Enter (13) as handled so it does not reach the text box. The second assignment gives
    ''' the same result as the If and resets Handled to False for every other key.
    ''' </summary>
    Private Sub Dal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dal.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 13 Then e.Handled = True
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    ''' <summary>
    ''' On leaving the field, text rejected by IsDateCris is cleared and accepted text is normalised
    ''' through ConvertiInData, so the query branches in AggiornaGrigliaTEMP see only valid dates or
    ''' an empty field.
    ''' </summary>
    Private Sub Dal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.LostFocus
        If IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        Else
            Dal.Text = ConvertiInData(Dal.Text)
        End If
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Same calendar round trip as Dal_DoubleClick, for the upper bound.
    ''' </summary>
    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Same Enter suppression as Dal_KeyPress.
    ''' </summary>
    Private Sub Al_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Al.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 13 Then e.Handled = True
        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub

    ''' <summary>
    ''' Same validation as Dal_LostFocus for the upper bound; each focus loss runs a new query.
    ''' </summary>
    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        Else
            Al.Text = ConvertiInData(Al.Text)
        End If
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Choosing a quarter with no year first fills in the current year, so the quarter always has a
    ''' year to apply to. The empty case falls back to the whole year, or clears the dates when Anno
    ''' is blank.
    ''' </summary>
    Private Sub Trimestre_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Trimestre.SelectedIndexChanged
        Dim OP As String
        If Anno.Text = "" Then Anno.Text = Now.Date.Year

        OP = Trimestre.Text
        Select Case OP
            Case "1° Trimestre"
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/03/" & Anno.Text
            Case "2° Trimestre"
                Dal.Text = "01/04/" & Anno.Text
                Al.Text = "30/06/" & Anno.Text
            Case "3° Trimestre"
                Dal.Text = "01/07/" & Anno.Text
                Al.Text = "30/09/" & Anno.Text
            Case "4° Trimestre"
                Dal.Text = "01/10/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            Case ""
                ' aggiorna solo per l'anno...
                If Anno.Text <> "" Then
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
                Else
                    Dal.Text = ""
                    Al.Text = ""
                End If
        End Select

        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Reruns the query with the current filters, for example after a name has been typed in
    ''' Anagrafica without picking it from the list, which raises no SelectedIndexChanged.
    ''' </summary>
    Private Sub Elabora_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Elabora.Click
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Copies the hidden index of the current row into Indice. A click on column 6 of a document
    ''' row asks for confirmation and then flips EnasarcoPagato both in the database and in the cell
    ''' without reloading the grid, so the total labels keep their values until the next refresh.
    ''' </summary>
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        Indice.Text = ""
        ' Nothing can be read with no selected row or before the columns exist.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then
            Exit Sub
        End If
        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If
        NoGrigliaClick = False

        Indice.Text = Griglia.Item(7, Griglia.CurrentRow.Index).FormattedValue
        If Griglia.CurrentCellAddress.X = 6 And Griglia.Item(7, Griglia.CurrentRow.Index).FormattedValue <> "" Then
            ' Set before asking, so any further Griglia_Click before the next mouse press,
            ' including the call routed through ClickDaSelezione from SelectionChanged, only
            ' clears the selection and cannot ask twice.
            NoGrigliaClick = True
            ' A cell value of 1 means paid, so the question offers the opposite state; No is the
            ' default button, so Enter leaves the flag unchanged.
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value = 1 Then
                If MsgBox("Impostare come ""NON PAGATO"" l'Enasarco del documento: " & Griglia.Item(1, Griglia.CurrentRow.Index).FormattedValue & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    ' metti non pagato  su database...
                    ImpostaEnasarcoDocumento("NonPagato", Griglia.Item(7, Griglia.CurrentRow.Index).FormattedValue)
                    Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value = 0
                End If
            Else
                If MsgBox("Impostare come ""PAGATO"" l'Enasarco del documento: " & Griglia.Item(1, Griglia.CurrentRow.Index).FormattedValue & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    ' metti pagato  su database...
                    ImpostaEnasarcoDocumento("Pagato", Griglia.Item(7, Griglia.CurrentRow.Index).FormattedValue)
                    Griglia.Rows(Griglia.CurrentRow.Index).Cells(6).Value = 1
                End If
            End If
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Header rows have an empty Indice, so Val gives 0 and nothing opens. For a document row, the
    ''' scroll position and row index go to globals and AggiornaGrigliaInActivated is set, so
    ''' F_Enasarco_Activated reloads and restores them on return. F_Documenti is closed before Show,
    ''' so an open instance is not just brought forward while g_IndiceDocumento names the new
    ''' document.
    ''' </summary>
    Private Sub Griglia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        If Val(Indice.Text) <> 0 Then
            Me.Cursor = Cursors.WaitCursor
            AggiornaGrigliaInActivated = True
            g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
            g_RigaSelezionataEnasarco = Griglia.CurrentRow.Index
            g_IndiceDocumento = Val(Indice.Text)
            F_Documenti.Close()
            F_Documenti.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' 27 is Escape, which empties the document index.
    ''' </summary>
    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim Tasto As Short = Asc(e.KeyChar)
        If Tasto = 27 Then
            PulisciCampiGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Suppressing Enter keeps the grid from moving the current cell down a row.
    ''' </summary>
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        If e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True
    End Sub

    ''' <summary>
    ''' A non-empty selection is handed to ClickDaSelezione together with a call to Griglia_Click.
    ''' An empty one clears Indice unless SelezioneInSpostamento returns True.
    ''' </summary>
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        If Griglia.SelectedRows.Count > 0 Then
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            PulisciCampiGriglia()
        End If
        ' Clearing the selection here raises SelectionChanged again with no rows selected, which
        ' goes to the PulisciCampiGriglia branch. Under Mono, during a mouse click, the click's own
        ' Click still needs the row: Griglia_MouseUp clears it after.
        If Type.GetType("Mono.Runtime") Is Nothing OrElse Not Griglia.Capture Then Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.CurrentCellChanged
        ' Under Mono, Right, End or Tab towards the hidden column 7 take the current cell away with no
        ' SelectionChanged, as no row is selected; SelezioneInSpostamento puts it back where Windows leaves it.
        If Griglia.CurrentCell Is Nothing Then SelezioneInSpostamento(Griglia)
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor over column 6 marks the paid toggle; leaving any cell restores the default.
    ''' </summary>
    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If e.ColumnIndex = 6 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Each new press re-enables Griglia_Click after a handled toggle.
    ''' </summary>
    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaClick = False
    End Sub

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

    ''' <summary>
    ''' Writes Griglia to a new xlsx workbook through late-bound Excel automation (CreateObject), so
    ''' Excel must be installed. Row 1 holds the headers and grid row n goes to sheet row n + 2.
    ''' Columns A–F copy grid columns 0–5, with amounts converted by ConvertiInNumero so they are
    ''' stored as numbers. G holds Si or No for check-box rows and stays blank for header rows. Any
    ''' error jumps to ERR_TastoEsporta.
    ''' </summary>
    Sub EsportaExcel()
        On Error GoTo ERR_TastoEsporta
        Dim Contatore As Integer
        Dim NomeFile As String

        ' With an empty grid there is nothing to export.
        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Enasarco"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"

        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            NomeFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        ' An existing file is deleted first so that SaveAs writes a new one; if the file is
        ' locked, the delete raises an error that the handler reports.
        If IO.File.Exists(NomeFile) Then IO.File.Delete(NomeFile)

        Me.Cursor = Cursors.WaitCursor

        Dim ExcelApp As Object = CreateObject("Excel.Application", "")
        Dim NuovoFoglio As Object
        ' Carico titolo delle colonne
        NuovoFoglio = ExcelApp.Workbooks.Add
        With NuovoFoglio.Worksheets(1)
            .Range("A1").Value = "Cod"
            .Range("B1").Value = "Ragione Sociale"
            .Range("C1").Value = "Importo"
            .Range("D1").Value = "su Imponibile"
            .Range("E1").Value = "Importo"
            .Range("F1").Value = "su Imponibile"
            .Range("G1").Value = "Pagato"

            .Range("A1").ColumnWidth = 10
            .Range("B1").ColumnWidth = 50
            .Range("C1").ColumnWidth = 15
            .Range("D1").ColumnWidth = 15
            .Range("E1").ColumnWidth = 15
            .Range("F1").ColumnWidth = 15
            .Range("G1").ColumnWidth = 10

            .Range("A1:B1:C1:D1:E1:F1:G1").Font.Bold = True
            .Range("A1:B1:C1:D1:E1:F1:G1").Interior.Color = Color.Gray
            .Range("A1:B1:C1:D1:E1:F1:G1").Font.Color = Color.White

            Dim N1 As String
            For Contatore = 0 To Griglia.RowCount - 1
                N1 = "A" & CStr(Contatore + 2) & ":B" & CStr(Contatore + 2) & ":G" & CStr(Contatore + 2)
                ' Formats are set before the values are written: text for A, B and G, and
                ' g_FormatoNumeri for the four amount columns.
                .Range(N1).NumberFormat = "@"

                N1 = "C" & CStr(Contatore + 2) & ":D" & CStr(Contatore + 2) & ":E" & CStr(Contatore + 2) & ":F" & CStr(Contatore + 2)
                .Range(N1).NumberFormat = g_FormatoNumeri

                N1 = "A" & CStr(Contatore + 2)
                .Range(N1).Value = Griglia.Rows(Contatore).Cells(0).FormattedValue
                N1 = "B" & CStr(Contatore + 2)
                .Range(N1).Value = Griglia.Rows(Contatore).Cells(1).FormattedValue
                N1 = "C" & CStr(Contatore + 2)
                .Range(N1).Value = ConvertiInNumero(Griglia.Rows(Contatore).Cells(2).FormattedValue)
                N1 = "D" & CStr(Contatore + 2)
                .Range(N1).Value = ConvertiInNumero(Griglia.Rows(Contatore).Cells(3).FormattedValue)
                N1 = "E" & CStr(Contatore + 2)
                .Range(N1).Value = ConvertiInNumero(Griglia.Rows(Contatore).Cells(4).FormattedValue)
                N1 = "F" & CStr(Contatore + 2)
                .Range(N1).Value = ConvertiInNumero(Griglia.Rows(Contatore).Cells(5).FormattedValue)
                N1 = "G" & CStr(Contatore + 2)

                ' Header rows had column 6 replaced by a text cell, so their ValueType is not
                ' Boolean and G stays blank. For check-box cells, Val of a True formatted value is
                ' -1, VB's numeric True, which writes "Si".
                If LCase(Griglia.Rows(Contatore).Cells(6).ValueType.ToString).Contains("boolean") Then
                    If Val(Griglia.Rows(Contatore).Cells(6).FormattedValue) = -1 Then
                        .Range(N1).Value = "Si"
                    Else
                        .Range(N1).Value = "No"
                    End If
                Else
                    .Range(N1).Value = ""
                End If

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Next
            NuovoFoglio.SaveAs(NomeFile)
        End With
        ExcelApp.Quit()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        ' The timer later returns the progress bar to zero.
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()

        On Error GoTo 0
        Exit Sub
        '---------------------------------------
        '  GESTIONE ERRORI
        '---------------------------------------
ERR_TastoEsporta:
        ' Any error resets the cursor and reports the VB error number; 57, the I/O error code such
        ' as a file in use, gets its own message. The text export is then offered as an
        ' alternative.
        Me.Cursor = Cursors.Default
        If Err.Number = 57 Then
            MsgBox("File in uso!", MsgBoxStyle.Critical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, MsgBoxStyle.Exclamation)
        End If

        If MsgBox("Esportare i dati in un file di testo?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            EsportaTXT()
        End If
    End Sub

    ''' <summary>
    ''' Writes the same seven columns as the workbook, one line per grid row, separated by ";" with
    ''' a trailing ";". Amounts are written as displayed, currency sign included. The writer opens
    ''' in append mode, but the file was deleted just before, so each export starts a fresh file.
    ''' </summary>
    Sub EsportaTXT()
        Dim Contatore As Integer
        Dim NomeFile As String

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Enasarco"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"

        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            NomeFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        If IO.File.Exists(NomeFile) Then IO.File.Delete(NomeFile)

        Me.Cursor = Cursors.WaitCursor
        Dim Scrivi As New IO.StreamWriter(NomeFile, True)

        For Contatore = 0 To Griglia.RowCount - 1
            If LCase(Griglia.Rows(Contatore).Cells(6).ValueType.ToString).Contains("boolean") Then
                If Val(Griglia.Rows(Contatore).Cells(6).FormattedValue) = -1 Then
                    Scrivi.WriteLine(Griglia.Rows(Contatore).Cells(0).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(1).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(2).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(3).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(4).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(5).FormattedValue & ";" & "Si;")
                Else
                    Scrivi.WriteLine(Griglia.Rows(Contatore).Cells(0).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(1).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(2).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(3).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(4).FormattedValue & ";" & _
                                     Griglia.Rows(Contatore).Cells(5).FormattedValue & ";" & "No;")
                End If
            Else
                Scrivi.WriteLine(Griglia.Rows(Contatore).Cells(0).FormattedValue & ";" & _
                                 Griglia.Rows(Contatore).Cells(1).FormattedValue & ";" & _
                                 Griglia.Rows(Contatore).Cells(2).FormattedValue & ";" & _
                                 Griglia.Rows(Contatore).Cells(3).FormattedValue & ";" & _
                                 Griglia.Rows(Contatore).Cells(4).FormattedValue & ";" & _
                                 Griglia.Rows(Contatore).Cells(5).FormattedValue & ";" & ";")
            End If
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
        Next
        Scrivi.Close()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", MsgBoxStyle.Information)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Fires once after an export and stops itself, so the bar shows the full count for one timer
    ''' interval before resetting.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    ''' <summary>
    ''' Removes every date limit and the year/quarter choice, then refreshes, so the query lists
    ''' documents of any date.
    ''' </summary>
    Private Sub ResetDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetDate.Click
        Dal.Text = ""
        Al.Text = ""
        Trimestre.Text = ""
        Anno.Text = ""
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Clears the name filter so the query lists every company again.
    ''' </summary>
    Private Sub ResetRagioneSociale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetRagioneSociale.Click
        Anagrafica.Text = ""
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Picking a company from the list reruns the query immediately.
    ''' </summary>
    Private Sub Anagrafica_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.SelectedIndexChanged
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Maps "Pagato" to 1 and "NonPagato" to 0; any other text leaves the Int32 at its default of
    ''' 0. Val keeps only the leading number of the index text, so only a number is placed in the
    ''' WHERE clause, and non-numeric text gives 0.
    ''' </summary>
    Sub ImpostaEnasarcoDocumento(ByVal Come As String, ByVal IndiceDocumento As String)
        Dim Comando As New MySqlCommand
        Dim ValoreEnasarcoPagato As Int32

        Select Case Come
            Case "Pagato"
                ValoreEnasarcoPagato = 1
            Case "NonPagato"
                ValoreEnasarcoPagato = 0
        End Select

        g_Comando = "UPDATE TabellaDocumenti " & _
                    "SET EnasarcoPagato = " & ValoreEnasarcoPagato & " " & _
                    "WHERE indice = " & Val(IndiceDocumento) & " "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the two filters exclusive: checking one unchecks the other and bolds the active label,
    ''' and unchecking leaves both off, which lists every document. AggiornaGrigliaTEMP reads
    ''' Checked, so the state is settled before the refresh.
    ''' </summary>
    Private Sub SoloPagate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloPagate.MouseUp
        If SoloPagate.Checked Then
            SoloPagate.Font = New Font("Arial", 9, FontStyle.Bold)
            SoloNonPagate.Font = New Font("Arial", 9, FontStyle.Regular)
            SoloNonPagate.Checked = False
        Else
            SoloPagate.Font = New Font("Arial", 9, FontStyle.Regular)
        End If
        AggiornaGriglia()
    End Sub
    ''' <summary>
    ''' Mirror of SoloPagate_MouseUp for the unpaid filter.
    ''' </summary>
    Private Sub SoloNonPagate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloNonPagate.MouseUp
        If SoloNonPagate.Checked Then
            SoloNonPagate.Font = New Font("Arial", 9, FontStyle.Bold)
            SoloPagate.Font = New Font("Arial", 9, FontStyle.Regular)
            SoloPagate.Checked = False
        Else
            SoloNonPagate.Font = New Font("Arial", 9, FontStyle.Regular)
        End If
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clears the selection once the mouse press ends; this is the step Griglia_SelectionChanged
    ''' leaves to this handler under Mono while the grid has the mouse captured.
    ''' </summary>
    Private Sub Griglia_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        Griglia.ClearSelection()
    End Sub

End Class
