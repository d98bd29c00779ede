' Lists documents that have a ritenuta, grouped by counterpart, and lets the user filter them by
' date range, name and paid state, mark each one paid or unpaid in the database, and export the
' list to Excel or to a text file. Every filter change ends in AggiornaGriglia, which calls
' AggiornaGrigliaTEMP to load the raw rows into the helper grid GrigliaTemp and then
' ElaboraDatiGrigliaTEMP to rebuild the visible Griglia. Griglia shows one header row with
' subtotals per counterpart, followed by one row per document, while six footer boxes collect
' running totals. DimensionaGriglia must build Griglia's six columns before any rebuild. Opening a
' document stores the scroll position and selected row in shared globals, and Activated restores
' them when this form regains focus.
Imports MySql.Data.MySqlClient
Public Class F_Ritenute
    ''' <summary>
    ''' Griglia_DoubleClick sets this before another form opens. The next Activated event then
    ''' rebuilds the grid once and clears the flag, so changes made in that form appear when the
    ''' user returns.
    ''' </summary>
    Dim AggiornaGrigliaInActivated As Boolean
    ''' <summary>
    ''' Griglia_Click sets this once it has shown a paid-flag prompt, so a Click raised again for
    ''' the same selection does not ask twice. Griglia_MouseDown clears it before each real mouse
    ''' press.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    ''' <summary>
    ''' Held at class level, unlike the other column objects, because ElaboraDatiGrigliaTEMP changes
    ''' its width after every rebuild according to the row count.
    ''' </summary>
    Private Column2 As New DataGridViewTextBoxColumn
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub F_Ritenute_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Size and position come from the shared ResizeForm.ini that SalvaDimensioniDelForm writes
        ' on closing. If the file is missing, or Full holds anything other than No or Si, the
        ' designer size is kept.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centres the restored size in the screen's working area using integer division.
                ' For example, a working area 1040 high and a form 600 high give Top = 520 - 300 =
                ' 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub F_Ritenute_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Stores the current size and window state under this form's name, and Shown reads them
        ' back the next time the form opens.
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub F_Ritenute_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Errors in this handler are skipped, so a saved row index that no longer exists after the
        ' rebuild leaves the grid as it is instead of failing.
        On Error Resume Next
        ' The rebuild has to run before scroll and selection are restored, because it replaces
        ' every row of Griglia.
        If AggiornaGrigliaInActivated = True Then
            Call AggiornaGriglia()
            AggiornaGrigliaInActivated = False
        End If
        ' Zero means nothing was saved. The value is reset after use, so the scroll position is
        ' restored only on the first activation after Griglia_DoubleClick.
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If
        ' Reselects the saved row and copies its column 0 text into Indice. Unlike the scroll
        ' value, this index is not reset here, so it is applied on every activation while it is
        ' nonzero.
        If g_RigaSelezionataRitenute <> 0 Then
            Griglia.Focus()
            Griglia.Rows(g_RigaSelezionataRitenute).Selected = True
            Indice.Text = Griglia.Rows(g_RigaSelezionataRitenute).Cells(0).FormattedValue
            Griglia.Focus()
        End If
        On Error GoTo 0
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub F_Ritenute_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Toolt As New System.Windows.Forms.ToolTip
        Dim contatorecicloaux As Integer

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Elenco Ritenute"
        Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        CaselleDiControlloGriglia(Griglia)
        GrigliaTemp.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        GrigliaTemp.DefaultCellStyle.ForeColor = Color.Black
        Toolt.SetToolTip(MeseCorrente, "Imposta mese corrente")
        '
        Anno.Items.Add("")
        ' The blank entry added first lets Anno_SelectedIndexChanged clear the date range. The
        ' loop then runs from -1 to 10, so a current year Y gives Y+1, Y, Y-1 and so on down to
        ' Y-10: twelve entries after the blank.
        For contatorecicloaux = -1 To 10
            Anno.Items.Add(Year(Now) - contatorecicloaux)
        Next
        ' The order matters. Griglia needs its six columns before AggiornaGriglia writes cells 0
        ' to 5, and the name list is filled before the first query reads Anagrafica.Text.
        Call DimensionaGriglia()
        Call CaricaAnagrafiche()
        ' The form opens on the current year from 1 January with Al left empty, so
        ' AggiornaGrigliaTEMP applies only the lower date bound.
        Dal.Text = "01/01/" & Now.Year
        Call AggiornaGriglia()
        Griglia.ClearSelection()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub PulisciCampiGriglia()
        ' Clears the document index of the current selection. While Indice is empty, Val returns
        ' 0, so Griglia_DoubleClick opens nothing.
        Indice.Text = ""
    End Sub
    '-------------------------------------------------------------------------------------------------------------------------------------------
    Sub CaricaAnagrafiche()
        ' Fills the Anagrafica drop-down with each distinct RagioneSociale found on documents
        ' whose Indice is above zero, in the query's alphabetical order.
        Dim Comando As New MySqlCommand
        Dim ReadAnagrafiche As MySqlDataReader

        ' Clearing Text as well as Items means the next AggiornaGrigliaTEMP applies no name
        ' filter.
        Anagrafica.Text = ""
        Anagrafica.Items.Clear()
        g_Comando = " select RagioneSociale from TabellaDocumenti where Indice > 0 group by RagioneSociale ORDER by RagioneSociale "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ReadAnagrafiche = Comando.ExecuteReader


        ' Null and empty names are skipped, so the list never gets a blank entry from the data.
        If ReadAnagrafiche.HasRows = True Then
            Do While ReadAnagrafiche.Read
                If IsDBNull(ReadAnagrafiche("RagioneSociale")) = False Then
                    If ReadAnagrafiche("RagioneSociale") <> "" Then
                        Anagrafica.Items.Add(ReadAnagrafiche("RagioneSociale"))
                    End If
                End If
            Loop
        End If
        ' The reader is closed before the shared ConnessioneDB runs another command. With
        ' MySql.Data a connection cannot run a second command while a reader is still open on it,
        ' and AggiornaGrigliaTEMP queries the same connection right after Load.
        ReadAnagrafiche.Close()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Sub DimensionaGriglia()

        'Creazione Intestazione Anag Documento
        Dim Column1 As New DataGridViewTextBoxColumn
        ' Rebuilds Griglia as six unbound columns: 0 group code, 1 description, 2 and 3
        ' right-aligned amounts, 4 a checkbox for the paid flag, 5 a hidden document Indice.
        ' ElaboraDatiGrigliaTEMP, Griglia_Click and both exports read these columns by position,
        ' so inserting or reordering a column shifts every one of them.
        Dim Column3 As New DataGridViewTextBoxColumn
        Dim Column4 As New DataGridViewTextBoxColumn
        Dim Column5 As New DataGridViewCheckBoxColumn
        Dim Column6 As New DataGridViewTextBoxColumn
        '
        Dim contatorecicloaux As Integer
        '
        Griglia.Visible = False
        ' Unbinding and setting ColumnCount to 0 removes every existing column and row, so calling
        ' this again does not add a second set of columns. The grid stays hidden while it is
        ' rebuilt.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        '
        'INTESTAZIONE ANAG DOCUMENTO
        '
        Column1.HeaderText = " "
        Column1.Width = 80
        Column2.HeaderText = " "
        ' Column2 is the class-level field that ElaboraDatiGrigliaTEMP resizes later. Its Fill
        ' mode lets the description column take whatever width the fixed columns leave free.
        Column2.Width = 702
        Column2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Column3.HeaderText = " "
        Column3.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column3.Width = 90
        Column4.HeaderText = " "
        Column4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Column4.Width = 90
        Column5.HeaderText = " "
        Column5.Width = 30
        Column6.HeaderText = " "
        Column6.Width = 100
        '
        Griglia.Columns.Insert(0, Column1)
        Griglia.Columns.Insert(1, Column2)
        Griglia.Columns.Insert(2, Column3)
        Griglia.Columns.Insert(3, Column4)
        Griglia.Columns.Insert(4, Column5)
        Griglia.Columns.Insert(5, Column6)
        '
        Griglia.Columns(5).Visible = False
        '
        For contatorecicloaux = 0 To Griglia.ColumnCount - 1
            ' Sorting is switched off because each header row must stay directly above its own
            ' document rows, and a user sort would separate them.
            Griglia.Columns(contatorecicloaux).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        '
        Griglia.Visible = True
    End Sub
    'INSERISCE NELLA GRIGLIA TEMP TUTTI I DOCUMENTI CON RITENUTA, L'UTILIZZO DELLA GRIGLIATEMP CI AIUTA NEL FILTRARE I DATI
    Sub AggiornaGrigliaTEMP()
        ' Loads the rows for the current filters into GrigliaTemp through a DataSet and binds them
        ' to nineteen columns, whose positions ElaboraDatiGrigliaTEMP reads by index. The columns
        ' are inserted only after Fill succeeds, so a query error leaves GrigliaTemp with no
        ' columns and no rows, and AggiornaGriglia then skips the grouping step.
        Dim Tabella As DataSet
        Dim Adattatore As MySqlDataAdapter
        '
        Dim CommandText As String
        '
        GrigliaTemp.DataSource = Nothing
        GrigliaTemp.RowCount = 1
        GrigliaTemp.CurrentCell = Nothing
        GrigliaTemp.ColumnCount = 0
        GrigliaTemp.Refresh()
        ' With automatic columns turned off, only the nineteen columns defined below appear, in a
        ' fixed order, whatever SELECT * returns.
        GrigliaTemp.AutoGenerateColumns = False

        ' Only documents whose parameters create a credit or a debit and that have AbilitaRitenuta
        ' set are listed.
        CommandText = "Select * FROM TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento Where (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and AbilitaRitenuta = 1  "

        ' Own documents are filtered on DataDocumento, and documents with DocumentoDaTerzi set are
        ' filtered on DataRiferimento. At most one of the three blocks below applies, and when
        ' neither date is valid no date condition is added.
        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = True Then
            CommandText = CommandText & " and  IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, TabellaDocumenti.DataDocumento, TabellaDocumenti.DataRiferimento) >= " & "'" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "'" & " and  IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, TabellaDocumenti.DataDocumento, TabellaDocumenti.DataRiferimento) <= " & "'" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        If IsDateCris(Dal.Text) = True And IsDateCris(Al.Text) = False Then
            CommandText = CommandText & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, TabellaDocumenti.DataDocumento, TabellaDocumenti.DataRiferimento) >= " & "'" & ConvertiInDataPerDBMySQL(DateValue(Dal.Text)) & "' "
        End If

        If IsDateCris(Dal.Text) = False And IsDateCris(Al.Text) = True Then
            CommandText = CommandText & " and IF(TabellaParametriDocumenti.DocumentoDaTerzi = 0, TabellaDocumenti.DataDocumento, TabellaDocumenti.DataRiferimento) <= " & "'" & ConvertiInDataPerDBMySQL(DateValue(Al.Text)) & "' "
        End If

        'Cliente
        If Anagrafica.Text <> "" Then
            ' Partial match: the parameter set below puts % on both sides of the text, so part of
            ' a name also matches longer names that contain it.
            CommandText = CommandText & " and TabellaDocumenti.RagioneSociale like @RagioneSociale "
        End If

        If SoloNonPagate.Checked = True Then
            ' The unpaid filter accepts NULL as well as 0, so documents that were never marked
            ' either way count as unpaid.
            CommandText = CommandText & " and (TabellaDocumenti.RitenutaPagata = 0 or TabellaDocumenti.RitenutaPagata IS NULL) "
        End If

        ' The two checkbox handlers keep at most one of these filters checked. With neither
        ' checked, both paid and unpaid documents are listed.
        If SoloPagate.Checked = True Then
            CommandText = CommandText & " and TabellaDocumenti.RitenutaPagata = 1 "
        End If

        ' ElaboraDatiGrigliaTEMP starts a new group each time CodiceAnagrafica changes from the
        ' previous row, so it relies on this ordering to bring rows with the same name together.
        CommandText = CommandText & " ORDER BY RagioneSociale, DataDocumento Desc, TipoDocumento, NumeroDocumento Desc "
        Try
            Tabella = New DataSet
            Adattatore = New MySqlDataAdapter(CommandText, ConnessioneDB)
            If Anagrafica.Text <> "" Then
                Adattatore.SelectCommand.Parameters.AddWithValue("@RagioneSociale", "%" & Anagrafica.Text & "%")
            End If
            Adattatore.Fill(Tabella, "TabellaDocumenti")
            'Creazione Intestazione Anag Documento


            Dim Column1 As New DataGridViewTextBoxColumn
            Dim Column2 As New DataGridViewTextBoxColumn
            Dim Column3 As New DataGridViewTextBoxColumn
            Dim Column4 As New DataGridViewTextBoxColumn
            Dim Column5 As New DataGridViewTextBoxColumn
            Dim Column6 As New DataGridViewTextBoxColumn
            Dim Column7 As New DataGridViewTextBoxColumn
            Dim Column8 As New DataGridViewTextBoxColumn
            Dim Column9 As New DataGridViewTextBoxColumn
            Dim Column10 As New DataGridViewTextBoxColumn
            Dim Column11 As New DataGridViewTextBoxColumn

            Dim Column12 As New DataGridViewTextBoxColumn
            Dim Column13 As New DataGridViewTextBoxColumn
            Dim Column14 As New DataGridViewTextBoxColumn
            Dim Column15 As New DataGridViewTextBoxColumn
            Dim Column16 As New DataGridViewTextBoxColumn
            Dim Column17 As New DataGridViewTextBoxColumn
            Dim Column18 As New DataGridViewTextBoxColumn
            Dim Column19 As New DataGridViewTextBoxColumn

            'INTESTAZIONE ANAG DOCUMENTO
            '
            Column1.DataPropertyName = "Indice"
            ' Index map used by ElaboraDatiGrigliaTEMP: 0 Indice, 2 TipoDocumento, 3
            ' NumeroDocumento, 4 SerieDocumento, 5 DataDocumento, 7 CodiceAnagrafica, 8
            ' RagioneSociale, 10 TotaleRitenuta, 11 DocumentoDaTerzi, 12 to 14 the reference
            ' fields, 15 RitenutaPagata, 16 PartitaIva, 17 CreaCredito, 18 CreaDebito.
            Column1.HeaderText = "Indice"
            Column1.Name = "Indice"
            Column1.Width = 50

            Column2.DataPropertyName = "CodiceDocumento"
            Column2.HeaderText = "Codice"
            Column2.Name = "CodiceDocumento"
            Column2.Width = 50

            Column3.DataPropertyName = "TipoDocumento"
            Column3.HeaderText = "Tipo"
            Column3.Name = "TipoDocumento"
            Column3.Width = 150

            Column4.DataPropertyName = "NumeroDocumento"
            Column4.HeaderText = "N°"
            Column4.Name = "NumeroDocumento"
            Column4.Width = 50

            Column5.DataPropertyName = "SerieDocumento"
            Column5.HeaderText = "S."
            Column5.Name = "SerieDocumento"
            Column5.Width = 30

            Column6.DataPropertyName = "DataDocumento"
            Column6.HeaderText = "Data"
            Column6.Name = "DataDocumento"
            Column6.Width = 100

            Column7.DataPropertyName = "IndiceAnagrafica"
            Column7.HeaderText = "IndiceAnagrafica"
            Column7.Name = "IndiceAnagrafica"
            Column7.Width = 100

            Column8.DataPropertyName = "CodiceAnagrafica"
            Column8.HeaderText = "CodiceAnagrafica"
            Column8.Name = "CodiceAnagrafica"
            Column8.Width = 100

            Column9.DataPropertyName = "RagioneSociale"
            Column9.HeaderText = "RagioneSociale"
            Column9.Name = "RagioneSociale"
            Column9.Width = 200


            Column10.DataPropertyName = "PercentualeRitenuta"
            Column10.HeaderText = "%"
            Column10.Name = "PercentualeRitenuta"
            Column10.Width = 50

            Column11.DataPropertyName = "TotaleRitenuta"
            Column11.HeaderText = "TotaleRitenuta"
            Column11.Name = "TotaleRitenuta"
            Column11.Width = 100

            Column12.DataPropertyName = "DocumentoDaTerzi"
            Column12.HeaderText = "DaTerzi"
            Column12.Name = "DocumentoDaTerzi"
            Column12.Width = 100

            Column13.DataPropertyName = "Riferimento"
            Column13.HeaderText = "Riferimento"
            Column13.Name = "Riferimento"
            Column13.Width = 100

            Column14.DataPropertyName = "NumeroRiferimento"
            Column14.HeaderText = "NumeroRiferimento"
            Column14.Name = "NumeroRiferimento"
            Column14.Width = 100

            Column15.DataPropertyName = "DataRiferimento"
            Column15.HeaderText = "DataRiferimento"
            Column15.Name = "DataRiferimento"
            Column15.Width = 100

            Column16.DataPropertyName = "RitenutaPagata"
            Column16.HeaderText = "RitenutaPagata"
            Column16.Name = "RitenutaPagata"
            Column16.Width = 100

            Column17.DataPropertyName = "PartitaIva"
            Column17.HeaderText = "PartitaIva"
            Column17.Name = "PartitaIva"
            Column17.Width = 100


            Column18.DataPropertyName = "CreaCredito"
            Column18.HeaderText = "CreaCredito"
            Column18.Name = "CreaCredito"
            Column18.Width = 100

            Column19.DataPropertyName = "CreaDebito"
            Column19.HeaderText = "CreaDebito"
            Column19.Name = "CreaDebito"
            Column19.Width = 100

            '
            GrigliaTemp.Columns.Insert(0, Column1)
            GrigliaTemp.Columns.Insert(1, Column2)
            GrigliaTemp.Columns.Insert(2, Column3)
            GrigliaTemp.Columns.Insert(3, Column4)
            GrigliaTemp.Columns.Insert(4, Column5)
            GrigliaTemp.Columns.Insert(5, Column6)
            GrigliaTemp.Columns.Insert(6, Column7)
            GrigliaTemp.Columns.Insert(7, Column8)
            GrigliaTemp.Columns.Insert(8, Column9)
            GrigliaTemp.Columns.Insert(9, Column10)
            GrigliaTemp.Columns.Insert(10, Column11)
            GrigliaTemp.Columns.Insert(11, Column12)
            GrigliaTemp.Columns.Insert(12, Column13)
            GrigliaTemp.Columns.Insert(13, Column14)
            GrigliaTemp.Columns.Insert(14, Column15)
            GrigliaTemp.Columns.Insert(15, Column16)
            GrigliaTemp.Columns.Insert(16, Column17)
            GrigliaTemp.Columns.Insert(17, Column18)
            GrigliaTemp.Columns.Insert(18, Column19)
            '
            GrigliaTemp.DataSource = Tabella.Tables("TabellaDocumenti").DefaultView
        Catch ex As Exception

            ' A failure while querying or building columns only shows its message. Execution then
            ' carries on to ClearSelection with GrigliaTemp empty.
            MessageBox.Show(ex.Message)
        Finally
        End Try
        ' 
        GrigliaTemp.ClearSelection()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub AggiornaGriglia()
        ' Empties the visible rows but keeps the columns built by DimensionaGriglia, then refills
        ' from the database. The grouping step runs only when the query returned rows, so an empty
        ' result leaves Griglia empty.
        Griglia.RowCount = 0
        Griglia.Rows.Clear()
        Call AggiornaGrigliaTEMP()
        If GrigliaTemp.RowCount > 0 Then
            Call ElaboraDatiGrigliaTEMP()
        End If
        Griglia.ClearSelection()
        GrigliaTemp.ClearSelection()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Public Sub ElaboraDatiGrigliaTEMP()
        ' Walks GrigliaTemp from top to bottom and builds Griglia from it. When CodiceAnagrafica
        ' (cell 7) differs from the previous row, it writes the closing subtotals into the
        ' previous group's header and adds a new header row; then it adds one detail row for each
        ' document. Errors are skipped one statement at a time, so a bad cell leaves that value
        ' blank instead of stopping the rebuild.
        On Error Resume Next
        ' True when the current row starts a new group and so needs a header row first.
        Dim ConteggioRighe As Boolean = True
        ' Despite its name, this holds the previous row's CodiceAnagrafica. Its empty starting
        ' value makes the first row open a group.
        Dim NumeroDocumento As String = ""
        Dim Contatore As Integer
        ' Griglia row of the current group's header, where the subtotals are written once the
        ' group closes.
        Dim IndiceRagSocGriglia As Integer
        '
        Dim RitenutadaPagareDocItem As Double
        Dim RitenutaApagareDocItem As Double
        Dim RitenutaPagataDocItem As Double
        Dim RitenutaSaldatoDocItem As Double
        Dim TotaletotaleItem As Double
        Dim TotaletotaleSaldatoItem As Double

        'Inizzializziamo i contatori di testata
        Dim TotaleTestata As Double
        ' Group subtotals: TotaleTestata sums the column 2 amounts and TotaleSaldatoTestata the
        ' column 3 amounts, each with the sign shown in the detail rows.
        Dim TotaleSaldatoTestata As Double

        ' The footer boxes also serve as running totals. Each pass parses the current text back
        ' into a number and adds to it, so they must start empty.
        TotaleUscita.Text = ""
        TotaleUscitaSaldato.Text = ""
        TotaleUscitaDaSaldare.Text = ""

        TotaleIngresso.Text = ""
        TotaleIngressoSaldato.Text = ""
        TotaleIngressoDaSaldare.Text = ""

        For Contatore = 0 To GrigliaTemp.RowCount - 1
            'Inizzializziamo i contatori di riga
            TotaletotaleItem = 0
            TotaletotaleSaldatoItem = 0
            RitenutadaPagareDocItem = 0
            RitenutaApagareDocItem = 0
            RitenutaPagataDocItem = 0
            RitenutaSaldatoDocItem = 0
            ' A new group starts on any change of CodiceAnagrafica, so the input must already have
            ' each counterpart's rows next to each other.
            If NumeroDocumento = GrigliaTemp.Rows(Contatore).Cells(7).FormattedValue Then
                ConteggioRighe = False
            Else
                ConteggioRighe = True
                'Chiudiamo i subtotali sui gruppi
                If TotaleTestata <> 0 Then
                    ' A subtotal of zero is not written and leaves that header cell blank, so a
                    ' group whose entries cancel out shows nothing there.
                    Griglia.Rows(IndiceRagSocGriglia).Cells(2).Value = FormatNumber(TotaleTestata, g_DecimaliValuta) & " €"
                End If
                If TotaleSaldatoTestata <> 0 Then
                    Griglia.Rows(IndiceRagSocGriglia).Cells(3).Value = FormatNumber(TotaleSaldatoTestata, g_DecimaliValuta) & " €"
                End If
                'Inizzializziamo i contatori di testata
                TotaleTestata = 0
                TotaleSaldatoTestata = 0
                IndiceRagSocGriglia = 0
            End If
            '
            'Inserimento testata della Ragione Sociale
            If ConteggioRighe = True Then
                'Aggiungiamo una riga per l'intestazione della Ragione Sociale
                Griglia.Rows.Add()
                'Inseriamo nella riga appena aggiunta l'intestazione della Ragione Sociale
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = GrigliaTemp.Rows(Contatore).Cells(7).FormattedValue
                ' The header shows the code in column 0 and the name with PartitaIva in column 1.
                ' Its columns 2 and 3 are filled only when the group closes.
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(Contatore).Cells(8).FormattedValue & " - P.Iva " & GrigliaTemp.Rows(Contatore).Cells(16).FormattedValue
                Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = Color.WhiteSmoke
                Griglia.Item(0, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia.Item(1, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                Griglia.Item(3, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                ' Remembered so the subtotals can be written back into this row after the group's
                ' detail rows.
                IndiceRagSocGriglia = Griglia.RowCount - 1
                ' A header must not offer a paid checkbox, so its checkbox cell is replaced by an
                ' empty text cell. Griglia_Click also ignores headers, because their column 5
                ' stays blank.
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = False
                Griglia.Item(4, Griglia.RowCount - 1) = New DataGridViewTextBoxCell
                ' Mono's cell setter inserts instead of replacing: the checkbox, pushed into Indice (5), made Griglia_Click ask here.
                If Type.GetType("Mono.Runtime") IsNot Nothing Then Griglia.Rows(Griglia.RowCount - 1).Cells.RemoveAt(5)
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = ("")
            End If
            '
            '
            'Inseriamo nuova riga
            Griglia.Rows.Add()
            '
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ""
            Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 9, FontStyle.Regular)
            ' Third-party documents (cell 11 = 1) are described by their reference fields and put
            ' their amount in the red column 3. Own documents use type, number with series, and
            ' date, and put their amount in the green column 2.
            If GrigliaTemp.Rows(Contatore).Cells(11).FormattedValue = 1 Then
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(Contatore).Cells(12).FormattedValue & " N° " & GrigliaTemp.Rows(Contatore).Cells(13).FormattedValue & " del " & GrigliaTemp.Rows(Contatore).Cells(14).FormattedValue
                Griglia.Item(3, Griglia.RowCount - 1).Style.ForeColor = Color.Red
                ' The sign follows the parameters: when CreaDebito is set the absolute
                ' TotaleRitenuta is shown and summed as positive, otherwise as negative. For
                ' example, debits of 100 and 40 plus one other entry of 30 leave 110 in the
                ' header's column 3.
                If GrigliaTemp.Rows(Contatore).Cells(18).FormattedValue = 1 Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleSaldatoTestata = TotaleSaldatoTestata + (Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)))
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = "-" & FormatNumber(Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleSaldatoTestata = TotaleSaldatoTestata - (Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)))
                End If
            Else
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(Contatore).Cells(2).FormattedValue & " N° " & GrigliaTemp.Rows(Contatore).Cells(3).FormattedValue & GrigliaTemp.Rows(Contatore).Cells(4).FormattedValue & " del " & GrigliaTemp.Rows(Contatore).Cells(5).FormattedValue
                Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.Green
                ' Own documents follow the same rule with CreaCredito. Two credit entries of 50
                ' and 20 plus one other entry of 10 give a header column 2 of 60, formatted with
                ' g_DecimaliValuta decimals and a euro sign.
                If GrigliaTemp.Rows(Contatore).Cells(17).FormattedValue = 1 Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = FormatNumber(Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleTestata = TotaleTestata + (Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)))
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "-" & FormatNumber(Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)), g_DecimaliValuta) & " €"
                    TotaleTestata = TotaleTestata - (Math.Abs(ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(10).FormattedValue)))
                End If
            End If
            ' Column 4 receives RitenutaPagata as a number. Column 5 keeps the document Indice
            ' that the click handler, the double-click handler and ImpostaRitenutaDocumento all
            ' use.
            Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = ConvertiInNumero(GrigliaTemp.Rows(Contatore).Cells(15).FormattedValue)
            Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = GrigliaTemp.Rows(Contatore).Cells(0).FormattedValue

            ' Footer figures come from the formatted text just written, read back through
            ' ConvertiInNumeroPerDB, and only for rows that have a document Indice.
            If Griglia.Rows(Griglia.RowCount - 1).Cells(5).FormattedValue <> "" Then

                ' Paid rows (cell 4 = 1) feed the two Saldato totals and unpaid rows the two
                ' DaSaldare totals. Which side a row feeds depends on whether its amount sits in
                ' column 2 or column 3.
                If Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = 1 Then
                    If Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue <> "" Then
                        RitenutaApagareDocItem = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue)
                    Else
                        RitenutaSaldatoDocItem = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue)
                    End If
                Else
                    If Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue <> "" Then
                        RitenutadaPagareDocItem = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue)
                    Else
                        RitenutaPagataDocItem = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue)
                    End If
                End If

                ' Every document row also adds its column 2 amount to the overall Uscita total and
                ' its column 3 amount to the overall Ingresso total, whatever its paid state.
                TotaletotaleItem = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(2).FormattedValue)
                TotaletotaleSaldatoItem = ConvertiInNumeroPerDB(Griglia.Rows(Griglia.RowCount - 1).Cells(3).FormattedValue)

            End If
            '
            If Contatore = GrigliaTemp.RowCount - 1 Then
                If TotaleTestata <> 0 Then
                    Griglia.Rows(IndiceRagSocGriglia).Cells(2).Value = FormatNumber(TotaleTestata, g_DecimaliValuta) & " €"
                End If
                If TotaleSaldatoTestata <> 0 Then
                    Griglia.Rows(IndiceRagSocGriglia).Cells(3).Value = FormatNumber(TotaleSaldatoTestata, g_DecimaliValuta) & " €"
                End If
            End If
            ' Kept as the key that the next row's group comparison checks against.
            NumeroDocumento = GrigliaTemp.Rows(Contatore).Cells(7).FormattedValue

            ' Column 2 figures build up in the three Uscita boxes (all, paid, unpaid), and column
            ' 3 figures in the three Ingresso boxes in the same order.
            TotaleUscita.Text = ConvertiInNumeroPerDB(TotaleUscita.Text) + TotaletotaleItem
            TotaleUscitaSaldato.Text = ConvertiInNumeroPerDB(TotaleUscitaSaldato.Text) + RitenutaApagareDocItem
            TotaleUscitaDaSaldare.Text = ConvertiInNumeroPerDB(TotaleUscitaDaSaldare.Text) + RitenutadaPagareDocItem

            TotaleIngresso.Text = ConvertiInNumeroPerDB(TotaleIngresso.Text) + TotaletotaleSaldatoItem
            TotaleIngressoSaldato.Text = ConvertiInNumeroPerDB(TotaleIngressoSaldato.Text) + RitenutaSaldatoDocItem
            TotaleIngressoDaSaldare.Text = ConvertiInNumeroPerDB(TotaleIngressoDaSaldare.Text) + RitenutaPagataDocItem

        Next
        ' With more than 25 rows the description column is made 17 pixels narrower. With 25 or
        ' fewer it goes back to the width set in DimensionaGriglia.
        If Griglia.RowCount > 25 Then
            Column2.Width = 685
        Else
            Column2.Width = 702
        End If
        On Error GoTo 0
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub MeseCorrente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MeseCorrente.Click
        ' Sets the range to the whole current month as dd/MM/yyyy text. The last day comes from
        ' GiorniMese, which takes the month and year, then the grid is refreshed.
        Dal.Text = "01/" & Format(Now.Month, "00") & "/" & Now.Year
        Al.Text = Format(FunzioniGenerali.GiorniMese(Now.Month, Now.Year), "00") & "/" & Format(Now.Month, "00") & "/" & Now.Year
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Anno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged
        ' A blank year removes every date bound. Any other year is combined with the chosen month,
        ' or covers the whole year when no month is chosen. A month text not in the list leaves
        ' Dal and Al as they were, but the grid is still refreshed.
        Select Case Anno.Text
            Case ""
                Dal.Text = ""
                Al.Text = ""
                Mese.Text = ""
            Case Else
                Select Case Mese.Text
                    Case ""
                        Dal.Text = "01/01/" & Anno.Text
                        Al.Text = "31/12/" & Anno.Text
                    Case "Gennaio"
                        Dal.Text = "01/01/" & Anno.Text
                        Al.Text = "31/01/" & Anno.Text
                    Case "Febbraio"
                        Dal.Text = "01/02/" & Anno.Text
                        ' February's last day comes from GiorniMese for the chosen year instead of
                        ' a fixed number.
                        Al.Text = FunzioniGenerali.GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
                    Case "Marzo"
                        Dal.Text = "01/03/" & Anno.Text
                        Al.Text = "31/03/" & Anno.Text
                    Case "Aprile"
                        Dal.Text = "01/04/" & Anno.Text
                        Al.Text = "30/04/" & Anno.Text
                    Case "Maggio"
                        Dal.Text = "01/05/" & Anno.Text
                        Al.Text = "31/05/" & Anno.Text
                    Case "Giugno"
                        Dal.Text = "01/06/" & Anno.Text
                        Al.Text = "30/06/" & Anno.Text
                    Case "Luglio"
                        Dal.Text = "01/07/" & Anno.Text
                        Al.Text = "31/07/" & Anno.Text
                    Case "Agosto"
                        Dal.Text = "01/08/" & Anno.Text
                        Al.Text = "31/08/" & Anno.Text
                    Case "Settembre"
                        Dal.Text = "01/09/" & Anno.Text
                        Al.Text = "30/09/" & Anno.Text
                    Case "Ottobre"
                        Dal.Text = "01/10/" & Anno.Text
                        Al.Text = "31/10/" & Anno.Text
                    Case "Novembre"
                        Dal.Text = "01/11/" & Anno.Text
                        Al.Text = "30/11/" & Anno.Text
                    Case "Dicembre"
                        Dal.Text = "01/12/" & Anno.Text
                        Al.Text = "31/12/" & Anno.Text
                End Select
        End Select
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        ' The current text is passed to F_Calendario through g_DataSelezionata and read back after
        ' the modal dialog closes; an empty result keeps the old date. Errors are skipped, so the
        ' refresh runs even if the dialog fails.
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        On Error GoTo 0
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Dal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Dal.KeyPress
        Dim AscKey As Short
        ' Only the second assignment to Handled counts. It ends up True exactly for Enter
        ' (character 13), so Enter is swallowed and every other key reaches the text box.
        AscKey = Asc(e.KeyChar)
        If AscKey = 13 Then e.Handled = True
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Dal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.LostFocus
        ' Leaving the box normalises the typed text through ConvertiInData before the query checks
        ' it with IsDateCris.
        Dal.Text = ConvertiInData(Dal.Text)
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        ' Same calendar exchange as for Dal, applied to the upper bound.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        On Error GoTo 0
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Al_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Al.KeyPress
        Dim AscKey As Short
        ' Same Enter handling as Dal_KeyPress.
        AscKey = Asc(e.KeyChar)
        If AscKey = 13 Then e.Handled = True
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        ' The upper bound is normalised the same way, and each change runs the query again.
        Al.Text = ConvertiInData(Al.Text)
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Mese_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mese.SelectedIndexChanged
        ' No range can be built without a year, so choosing a month on its own leaves the dates
        ' and the grid unchanged.
        If Anno.Text = "" Then
            Exit Sub
        End If
        Select Case (Mese.Text)
            Case ("Gennaio")
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/01/" & Anno.Text
            Case ("Febbraio")
                Dal.Text = "01/02/" & Anno.Text
                Al.Text = FunzioniGenerali.GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
            Case ("Marzo")
                Dal.Text = "01/03/" & Anno.Text
                Al.Text = "31/03/" & Anno.Text
            Case ("Aprile")
                Dal.Text = "01/04/" & Anno.Text
                Al.Text = "30/04/" & Anno.Text
            Case ("Maggio")
                Dal.Text = "01/05/" & Anno.Text
                Al.Text = "31/05/" & Anno.Text
            Case ("Giugno")
                Dal.Text = "01/06/" & Anno.Text
                Al.Text = "30/06/" & Anno.Text
            Case ("Luglio")
                Dal.Text = "01/07/" & Anno.Text
                Al.Text = "31/07/" & Anno.Text
            Case ("Agosto")
                Dal.Text = "01/08/" & Anno.Text
                Al.Text = "31/08/" & Anno.Text
            Case ("Settembre")
                Dal.Text = "01/09/" & Anno.Text
                Al.Text = "30/09/" & Anno.Text
            Case ("Ottobre")
                Dal.Text = "01/10/" & Anno.Text
                Al.Text = "31/10/" & Anno.Text
            Case ("Novembre")
                Dal.Text = "01/11/" & Anno.Text
                Al.Text = "30/11/" & Anno.Text
            Case ("Dicembre")
                Dal.Text = "01/12/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            ' Clearing the month widens the range back to the whole year.
            Case ("")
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
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Elabora_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Elabora.Click
        ' Runs the query and the grouping again with the current filter values.
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click
        On Error Resume Next
        ' Indice is cleared first, so every early exit leaves no stale document selected.
        Indice.Text = ""
        ' Stops here when no row is selected or the grid has not yet been given its columns.
        If Griglia.SelectedRows.Count = 0 Or Griglia.ColumnCount <= 1 Then Exit Sub
        ' Set once a prompt has been shown. Until the next mouse press, a further Click raised
        ' through SelectionChanged only clears the selection.
        If NoGrigliaClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        End If
        NoGrigliaClick = False
        ' Column 5 holds the document Indice, which is blank on header rows.
        Indice.Text = Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue
        ' Only a click in the checkbox column of a document row changes the paid flag. Header rows
        ' have no Indice and are skipped.
        If Griglia.CurrentCellAddress.X = 4 And Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue <> "" Then
            ' Set before the message box opens, so a Click fired while it is open or just after it
            ' does not ask again.
            NoGrigliaClick = True
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).Value = 1 Then
                ' The prompt defaults to No. On Yes the database is updated first and then the
                ' cell, with no rebuild, so subtotals and footer totals show the change only after
                ' the next AggiornaGriglia.
                If MsgBox("Impostare come ""NON PAGATA"" la ritenuta del documento: " & (Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue) & "?", vbYesNo + vbQuestion + vbDefaultButton2) = vbYes Then
                    ImpostaRitenutaDocumento("NonPagata", Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue)
                    Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).Value = 0
                End If
            Else
                If MsgBox("Impostare come ""PAGATA"" la ritenuta del documento: " & (Griglia.Rows(Griglia.CurrentRow.Index).Cells(1).FormattedValue) & "?", vbYesNo + vbQuestion + vbDefaultButton2) = vbYes Then
                    ImpostaRitenutaDocumento("Pagata", Griglia.Rows(Griglia.CurrentRow.Index).Cells(5).FormattedValue)
                    Griglia.Rows(Griglia.CurrentRow.Index).Cells(4).Value = 1
                End If
            End If
        End If
        On Error GoTo 0
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        ' Header rows and an empty selection give Indice 0 and open nothing.
        If Val(Indice.Text) <> 0 Then
            Me.Cursor = Cursors.WaitCursor
            ' The scroll position and row are kept in globals and the flag is set, so Activated
            ' rebuilds and restores the view when focus comes back.
            AggiornaGrigliaInActivated = True
            g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
            g_RigaSelezionataRitenute = Griglia.CurrentRow.Index
            g_IndiceDocumento = Val(Indice.Text)
            ' Closing first makes F_Documenti start again for g_IndiceDocumento instead of reusing
            ' a default instance already open on another document.
            F_Documenti.Close()
            F_Documenti.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Griglia.KeyPress
        Dim AscKey As Short
        ' Escape (character 27) clears the selected document index, so a double click right after
        ' it opens nothing.
        AscKey = Asc(e.KeyChar)
        If AscKey = 27 Then
            Call PulisciCampiGriglia()
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' da un eventuale suono di error in console, per qualche strana ragione
            e.SuppressKeyPress = True
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        ' A selected row is passed to the shared ClickDaSelezione helper with Griglia_Click as its
        ' action. When nothing is selected and SelezioneInSpostamento returns false, Indice is
        ' cleared.
        If Griglia.SelectedRows.Count > 0 Then
            ClickDaSelezione(Griglia, Sub() Griglia_Click("", AcceptButton))
        ElseIf Not SelezioneInSpostamento(Griglia) Then
            Call PulisciCampiGriglia()
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        ' Restores the normal cursor when the pointer leaves a cell, undoing the hand cursor set
        ' in CellMouseMove.
        Cursor = Cursors.Default
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove

        ' The hand cursor marks the paid-flag column, the only column that reacts to a single
        ' click.
        If e.ColumnIndex = 4 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        ' Each real mouse press enables the paid-flag prompt in Griglia_Click again.
        NoGrigliaClick = False
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Sub EsportaExcel()
        ' Writes Griglia row by row into a new workbook through late-bound Excel automation, so
        ' Excel must be installed. Any error jumps to ErroreLocaleNew, which reports it and offers
        ' the text export instead.
        On Error GoTo ErroreLocaleNew

        Dim PercorsoCompletoFile As String
        '

        If Griglia.RowCount = 0 Then
            ' An empty grid ends the export before any dialog opens.
            MsgBox("Attenzione, nessun record da esportare!", vbCritical)
            Exit Sub
        End If
        '>>> ACQUISIZIONE PERCORSO FILE
        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_Ritenute"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercorsoCompletoFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        '<<<
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        ' An existing file with the chosen name is deleted first, so SaveAs writes a new file in
        ' its place. If the delete fails, the error handler takes over.
        If System.IO.File.Exists(PercorsoCompletoFile) = True Then
            System.IO.File.Delete(PercorsoCompletoFile)
        End If
        Me.Cursor = Cursors.WaitCursor
        '>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>> CREAZIONE FILE EXCEL.

        '1) CREO OGGETTO EXCEL
        Dim objExcel
        Dim objWorkBook
        Dim WS
        '-----
        objExcel = CreateObject("Excel.Application")
        '
        objWorkBook = objExcel.Workbooks.Add()
        'PERSONALIZZO WORKBOOK

        'METTENDOLO AL RIPARO DA SHEET1 SENNò NON COMPARE
        WS = objWorkBook.Worksheets(1)

        'INTESTAZIONE DELLE COLONNE
        '-------------------------------------------formattazione-----------------------------------
        WS.Range("A1").Value = "Pagata"
        ' Only column A carries a heading; B to E are left blank.
        WS.Range("B1").Value = ""
        WS.Range("C1").Value = ""
        WS.Range("D1").Value = ""
        WS.Range("E1").Value = ""
        'larghezza colonne
        WS.Range("A1").ColumnWidth = 10
        WS.Range("B1").ColumnWidth = 50
        WS.Range("C1").ColumnWidth = 10
        WS.Range("D1").ColumnWidth = 10
        WS.Range("E1").ColumnWidth = 10
        'intestazione colonne
        WS.Range("A1:B1:C1:D1:E1").Font.Bold = True
        WS.Range("A1:B1:C1:D1:E1").Interior.Color = Color.Gray
        WS.Range("A1:B1:C1:D1:E1").Font.Color = Color.White

        'CICLO CON I RECORD
        '-----------------------------------------GRIGLIA-----------------------------------

        Dim Contatorerighe As Integer
        Dim rngFormat, rngToDisplay As String

        For Contatorerighe = 0 To Griglia.RowCount - 1
            ' Grid row n goes to sheet row n + 2, below the heading, so Griglia row 0 lands on row
            ' 2. Columns A, B and E are stored as text so codes and descriptions keep their form,
            ' while C and D use g_FormatoNumeri.
            rngFormat = "A" & (Contatorerighe + 2) & ":B" & (Contatorerighe + 2) & ":E" & (Contatorerighe + 2)
            WS.Range(rngFormat).NumberFormat = "@"
            rngFormat = "C" & (Contatorerighe + 2) & ":D" & (Contatorerighe + 2)
            WS.Range(rngFormat).NumberFormat = g_FormatoNumeri
            '-----------------------------------------------------------------------------------------------------

            rngToDisplay = "A" & (Contatorerighe + 2)
            WS.Range(rngToDisplay).Value = Griglia.Rows(Contatorerighe).Cells(0).FormattedValue

            rngToDisplay = "B" & (Contatorerighe + 2)
            WS.Range(rngToDisplay).Value = Griglia.Rows(Contatorerighe).Cells(1).FormattedValue

            rngToDisplay = "C" & (Contatorerighe + 2)
            ' Amount columns are parsed back into numbers, and a blank or zero cell becomes an
            ' empty sheet cell instead of 0.
            If ConvertiInNumeroPerDB(Griglia.Rows(Contatorerighe).Cells(2).FormattedValue) = 0 Then
                WS.Range(rngToDisplay).Value = ""
            Else
                WS.Range(rngToDisplay).Value = ConvertiInNumeroPerDB(Griglia.Rows(Contatorerighe).Cells(2).FormattedValue)
            End If

            rngToDisplay = "D" & (Contatorerighe + 2)
            If ConvertiInNumeroPerDB(Griglia.Rows(Contatorerighe).Cells(3).FormattedValue) = 0 Then
                WS.Range(rngToDisplay).Value = ""
            Else
                WS.Range(rngToDisplay).Value = ConvertiInNumeroPerDB(Griglia.Rows(Contatorerighe).Cells(3).FormattedValue)
            End If

            rngToDisplay = "E" & (Contatorerighe + 2)
            ' Only rows whose column 4 is still a checkbox cell, which means document rows, get Si
            ' or No. Header rows had that cell replaced by a text cell and stay blank.
            If LCase(Griglia.Rows(Contatorerighe).Cells(4).ValueType.ToString).Contains("boolean") Then
                If Griglia.Rows(Contatorerighe).Cells(4).Value = 1 Then
                    WS.Range(rngToDisplay).Value = "Si"
                Else
                    WS.Range(rngToDisplay).Value = "No"
                End If
            Else
                WS.Range(rngToDisplay).Value = ""
            End If

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next
        'saveas
        objWorkBook.SaveAs(PercorsoCompletoFile)
        objExcel.Quit()
        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", vbInformation)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
        Exit Sub
ErroreLocaleNew:
        Me.Cursor = Cursors.Default
        If Err.Number = 57 Then
            MsgBox("File in uso!", vbCritical)
        Else
            MsgBox("Esportazione completata con errori:" & vbNewLine & Err.Number & " - " & Err.Description, vbExclamation)
        End If
        ' After any Excel failure the user can fall back to EsportaTXT, which does not need Excel.
        If MsgBox("Esportare i dati in un file di testo?", vbYesNo + vbQuestion) = vbYes Then
            EsportaTXT()
        End If
        Exit Sub
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Sub EsportaTXT()
        ' Writes every Griglia row, headers included, as five semicolon-separated fields, each
        ' followed by a semicolon. A document row, for example, yields an empty first field, the
        ' description, the two amount texts and the column 4 value.
        Dim PercorsoCompletoFile As String
        '>>> ACQUISIZIONE PERCORSO FILE
        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_Ritenute"
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            PercorsoCompletoFile = SaveFileDialog1.FileName
        Else
            Exit Sub
        End If
        '<<<
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        '
        If System.IO.File.Exists(PercorsoCompletoFile) = True Then
            System.IO.File.Delete(PercorsoCompletoFile)
        End If
        Me.Cursor = Cursors.WaitCursor
        'Creare il file di esportazione
        Dim objWriter As New System.IO.StreamWriter(PercorsoCompletoFile, True)
        For Contatorerighe As Integer = 0 To Griglia.RowCount - 1

            objWriter.WriteLine(Griglia.Rows(Contatorerighe).Cells(0).FormattedValue & ";" & Griglia.Rows(Contatorerighe).Cells(1).FormattedValue & ";" & Griglia.Rows(Contatorerighe).Cells(2).FormattedValue & ";" & Griglia.Rows(Contatorerighe).Cells(3).FormattedValue & ";" & Griglia.Rows(Contatorerighe).Cells(4).FormattedValue & ";")
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1

        Next
        ' Closing the writer flushes the buffered lines to the file before the completion message.
        objWriter.Close()

        Me.Cursor = Cursors.Default
        MsgBox("Esportazione completata!", vbInformation)
        TimerProgressBarEsportazione.Start()
        Me.BringToFront()
        On Error GoTo 0
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ' Runs once after an export: it clears the progress bar and then stops itself.
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub ResetDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDate.Click
        ' Clearing both bounds removes the date condition, so AggiornaGrigliaTEMP lists documents
        ' of every year.
        Dal.Text = ""
        Al.Text = ""
        Mese.Text = ""
        Anno.Text = ""
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub ResetRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetRagioneSociale.Click
        ' An empty name removes the LIKE condition from the next query.
        Anagrafica.Text = ""
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub Anagrafica_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Anagrafica.SelectedIndexChanged
        ' Choosing a name from the list refreshes at once, with that name used as a partial-match
        ' filter.
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Sub ImpostaRitenutaDocumento(ByVal Come As String, ByVal IndiceDocumento As String)
        ' Sets RitenutaPagata to 1 for Pagata and to 0 for NonPagata on the document with that
        ' indice. Any other value of Come leaves the Integer at its default of 0. The index text
        ' goes through Val, so text that does not start with a number becomes 0.
        Dim Comando As New MySqlCommand
        Dim RitenutaPagata As Integer
        '
        Select Case Come
            Case "Pagata"
                RitenutaPagata = 1
            Case "NonPagata"
                RitenutaPagata = 0
        End Select


        g_Comando = "UPDATE TabellaDocumenti SET RitenutaPagata = " & RitenutaPagata & " WHERE indice = " & Val(IndiceDocumento) & " "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' Runs on the shared ConnessioneDB, and Griglia_Click changes the checkbox cell only after
        ' this returns.
        Comando.ExecuteNonQuery()
        Comando.Dispose()

    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub SoloPagate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloPagate.MouseUp
        ' The paid and unpaid filters exclude each other: checking one unchecks the other, bold
        ' marks the active one, and unchecking it removes the paid filter. The grid is refreshed
        ' in every case.
        If SoloPagate.Checked = True Then
            SoloPagate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            SoloNonPagate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            SoloNonPagate.Checked = False
        Else
            SoloPagate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
    Private Sub SoloNonPagate_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloNonPagate.MouseUp
        ' Mirror of SoloPagate_MouseUp for the unpaid-only filter, with the same exclusion and
        ' bold marking.
        If SoloNonPagate.Checked = True Then
            SoloNonPagate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
            SoloPagate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
            SoloPagate.Checked = False
        Else
            SoloNonPagate.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        End If
        AggiornaGriglia()
    End Sub
    '------------------------------------------------------------------------------------------------------------------------------------
End Class
