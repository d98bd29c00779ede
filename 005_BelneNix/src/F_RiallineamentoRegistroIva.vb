''' <summary>
''' Rebuilds the VAT settlement table TabellaLiquidazioneIva from every document whose type has a
''' non-empty VAT register. On load, CaricaDatiDaRiallineare fills Griglia with one row per such
''' document, newest first, and then AggiornaGrigliaIvaDocumenti loads all VAT lines of those
''' documents into GrigliaIvaDocumenti. Griglia shows only its first six columns; the hidden ones
''' keep the raw values that RiallineaSituazione_Click reads back by column index, so the column
''' order in DimesionaGriglia, the cell indexes in the loader and those in the rebuild must stay in
''' step. The rebuild deletes the old settlement rows and inserts one row per grid row, taking the
''' deductible VAT from CalcolaTotaleIvaACreditoDebito, which scans the second grid. Form size and
''' state are saved on close and restored on show through ResizeForm.ini in the shared folder.
''' </summary>
Public Class F_RiallineamentoRegistroIva

    ''' <summary>
    ''' Stores width, height and window state under the form's name, which the Shown handler reads
    ''' back from ResizeForm.ini on the next opening.
    ''' </summary>
    Private Sub F_RiallineamentoRegistroIva_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SalvaDimensioniDelForm(Me.Name, CStr(Me.Width), CStr(Me.Height), Me.WindowState)
    End Sub

    Private Sub F_RiallineamentoRegistroIva_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The layout is restored only when the ini file exists; with no file, or a Full value that
        ' is neither "No" nor "Si", the designer size and position stay.
        If System.IO.File.Exists(g_CartellaCondivisa + "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Full") = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Width")
                Me.Height = LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Height")
                ' Centres the restored size on the screen working area with integer division, e.g.
                ' an area 1920 wide and a form 1000 wide give Left = 960 - 500 = 460.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa + "\ResizeForm.ini", Me.Name, "Full") = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
        
    End Sub

    Private Sub F_RiallineamentoRegistroIva_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Registro e Liquidazione Iva"
        ' Grid fonts are set before loading so every row added later takes this default style; the
        ' amount columns override it with bold in DimesionaGriglia.
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        ' Loading here fills both grids before the user can press the rebuild button, which reads
        ' all its input from them.
        CaricaDatiDaRiallineare()
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        ' Closing raises FormClosing, so the layout is saved on this path too.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the 21 columns of Griglia from scratch; the insert order below fixes the cell
    ''' indexes used by the loader and by the rebuild.
    ''' </summary>
    Sub DimesionaGriglia()
        Dim ColumnCodice As DataGridViewTextBoxColumn
        Dim ColumnData As DataGridViewTextBoxColumn
        Dim ColumnData2 As DataGridViewTextBoxColumn
        Dim ColumnFermoAmministrativo As DataGridViewTextBoxColumn
        Dim ColumnIdentificativoECC As DataGridViewTextBoxColumn
        Dim ColumnIndice As DataGridViewTextBoxColumn
        Dim ColumnNumero As DataGridViewTextBoxColumn
        Dim ColumnPersone As DataGridViewTextBoxColumn
        Dim ColumnRagioneSociale As DataGridViewTextBoxColumn
        Dim ColumnRegistro As DataGridViewTextBoxColumn
        Dim ColumnRifDocumento As DataGridViewTextBoxColumn
        Dim ColumnSerie As DataGridViewTextBoxColumn
        Dim ColumnSplitPayment As DataGridViewImageColumn
        Dim ColumnTotaleDocumento As DataGridViewTextBoxColumn
        Dim ColumnTotaleImponibile As DataGridViewTextBoxColumn
        Dim ColumnTotaleIva As DataGridViewTextBoxColumn
        Dim ColumnTipoDocumento As DataGridViewTextBoxColumn
        Dim ColumnDataPrevista As DataGridViewTextBoxColumn
        Dim ColumnDataVerifica As DataGridViewTextBoxColumn
        Dim ColumnRifDocumentoLiquidazione As DataGridViewTextBoxColumn
        Dim ColumnNetto As DataGridViewTextBoxColumn

        ' Unbinds and empties the grid so the columns below are the only ones and no rows from an
        ' earlier load remain.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        ColumnRifDocumento = New DataGridViewTextBoxColumn()
        ColumnRifDocumento.HeaderText = "Riferimento documento"
        ColumnRifDocumento.Width = 416
        ' Fill mode lets the reference column take the width left over by the other visible
        ' columns; 416 acts only as its starting size.
        ColumnRifDocumento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ColumnIndice = New DataGridViewTextBoxColumn() 'ID
        ColumnIndice.HeaderText = "ID"
        ColumnIndice.Width = 50

        ColumnTotaleIva = New DataGridViewTextBoxColumn()
        ColumnTotaleIva.HeaderText = "Totale Iva"
        ColumnTotaleIva.Width = 120
        ColumnTotaleIva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Amounts use the shared currency format for display, and the rebuild reads them back as
        ' FormattedValue, so it gets this formatted text.
        ColumnTotaleIva.DefaultCellStyle.Format = g_FormatoValuta
        ColumnTotaleIva.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColumnTotaleImponibile = New DataGridViewTextBoxColumn()
        ColumnTotaleImponibile.HeaderText = "Totale Imponibile"
        ColumnTotaleImponibile.Width = 120
        ColumnTotaleImponibile.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColumnTotaleImponibile.DefaultCellStyle.Format = g_FormatoValuta
        ColumnTotaleImponibile.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColumnTotaleDocumento = New DataGridViewTextBoxColumn()
        ColumnTotaleDocumento.HeaderText = "Totale Documento"
        ColumnTotaleDocumento.Width = 120
        ColumnTotaleDocumento.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColumnTotaleDocumento.DefaultCellStyle.Format = g_FormatoValuta
        ColumnTotaleDocumento.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ColumnFermoAmministrativo = New DataGridViewTextBoxColumn()
        ColumnFermoAmministrativo.HeaderText = "Esigibilità"
        ColumnFermoAmministrativo.Width = 120

        ' Image column at index 6 keeps the later columns at their expected positions; it is
        ' hidden like every column after it.
        ColumnSplitPayment = New DataGridViewImageColumn()
        ColumnSplitPayment.Image = ImmagineBianca.Image
        ColumnSplitPayment.HeaderText = ""
        ColumnSplitPayment.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColumnSplitPayment.Width = 30

        ColumnCodice = New DataGridViewTextBoxColumn()
        ' Header texts of the hidden columns do not always match what the loader writes in them:
        ' index 7 holds the split-payment flag, 11 and 12 the credit and debit flags, 18 the
        ' third-party flag and 19 the typology.
        ColumnCodice.HeaderText = "S.P."
        ColumnCodice.Width = 50

        ColumnRagioneSociale = New DataGridViewTextBoxColumn()
        ColumnRagioneSociale.HeaderText = "Ragione Sociale"
        ColumnRagioneSociale.Width = 150

        ColumnData = New DataGridViewTextBoxColumn()
        ColumnData.HeaderText = "Data"
        ColumnData.Width = 100

        ColumnRegistro = New DataGridViewTextBoxColumn()
        ColumnRegistro.HeaderText = "Registro"
        ColumnRegistro.Width = 100

        ColumnIdentificativoECC = New DataGridViewTextBoxColumn()
        ColumnIdentificativoECC.HeaderText = "CreaCredito"
        ColumnIdentificativoECC.Width = 100

        ColumnPersone = New DataGridViewTextBoxColumn()
        ColumnPersone.HeaderText = "CreaDebito"
        ColumnPersone.Width = 100

        ColumnRifDocumentoLiquidazione = New DataGridViewTextBoxColumn()
        ColumnRifDocumentoLiquidazione.HeaderText = "Rif. Interno"
        ColumnRifDocumentoLiquidazione.Width = 200

        ColumnTipoDocumento = New DataGridViewTextBoxColumn()
        ColumnTipoDocumento.HeaderText = "Documento"
        ColumnTipoDocumento.Width = 100

        ColumnNumero = New DataGridViewTextBoxColumn()
        ColumnNumero.HeaderText = "Numero"
        ColumnNumero.Width = 100

        ColumnSerie = New DataGridViewTextBoxColumn()
        ColumnSerie.HeaderText = "Serie"
        ColumnSerie.Width = 100

        ColumnData2 = New DataGridViewTextBoxColumn()
        ColumnData2.HeaderText = "Data"
        ColumnData2.Width = 100

        ColumnDataPrevista = New DataGridViewTextBoxColumn()
        ColumnDataPrevista.HeaderText = "DaTerzi"
        ColumnDataPrevista.Width = 100

        ColumnDataVerifica = New DataGridViewTextBoxColumn()
        ColumnDataVerifica.HeaderText = "Tipologia"
        ColumnDataVerifica.Width = 100

        ColumnNetto = New DataGridViewTextBoxColumn()
        ColumnNetto.HeaderText = "Netto"
        ColumnNetto.Width = 85
        ColumnNetto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColumnNetto.DefaultCellStyle.Format = g_FormatoValuta
        ColumnNetto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ' Each Insert places a column at the stated index, so index n here is Cells(n) everywhere
        ' else in this class.
        Griglia.Columns.Insert(0, ColumnRifDocumento)
        Griglia.Columns.Insert(1, ColumnIndice)
        Griglia.Columns.Insert(2, ColumnTotaleIva)
        Griglia.Columns.Insert(3, ColumnTotaleImponibile)
        Griglia.Columns.Insert(4, ColumnTotaleDocumento)
        Griglia.Columns.Insert(5, ColumnFermoAmministrativo)
        Griglia.Columns.Insert(6, ColumnSplitPayment)
        Griglia.Columns.Insert(7, ColumnCodice)
        Griglia.Columns.Insert(8, ColumnRagioneSociale)
        Griglia.Columns.Insert(9, ColumnData)
        Griglia.Columns.Insert(10, ColumnRegistro)
        Griglia.Columns.Insert(11, ColumnIdentificativoECC)
        Griglia.Columns.Insert(12, ColumnPersone)
        Griglia.Columns.Insert(13, ColumnRifDocumentoLiquidazione)
        Griglia.Columns.Insert(14, ColumnTipoDocumento)
        Griglia.Columns.Insert(15, ColumnNumero)
        Griglia.Columns.Insert(16, ColumnSerie)
        Griglia.Columns.Insert(17, ColumnData2)
        Griglia.Columns.Insert(18, ColumnDataPrevista)
        Griglia.Columns.Insert(19, ColumnDataVerifica)
        Griglia.Columns.Insert(20, ColumnNetto)

        ' Sorting is disabled because rows must keep the query order and the cell positions the
        ' rebuild relies on.
        For CONTAFORDATAGRID = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(CONTAFORDATAGRID).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' Only indexes 0 to 5 stay visible; 6 to 20 are data carriers for the rebuild.
        For CONTAFORDATAGRID = 6 To Griglia.ColumnCount - 1
            Griglia.Columns(CONTAFORDATAGRID).Visible = False
        Next
        Griglia.Visible = True

        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' Loads one grid row per document with a VAT register, then the VAT lines grid, hiding Griglia
    ''' and showing the wait cursor until both are ready.
    ''' </summary>
    Sub CaricaDatiDaRiallineare()
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand 'dichiaro l'oggetto command

        Griglia.Visible = False
        Cursor = Cursors.WaitCursor
        DimesionaGriglia()

        Dim StringaSql As String
        ' Joins each document with its type parameters and its type record, keeps only types with
        ' a non-empty RegistroIva and orders by document index descending, so the newest document
        ' comes first.
        StringaSql = "Select * FROM (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " &
                     " INNER JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " &
                     " where RegistroIva <> '' ORDER BY TabellaDocumenti.Indice DESC"
        Comando.CommandText = StringaSql
        Comando.Connection = ConnessioneDB

        ' The reader holds the shared connection until it is closed below; no other command may
        ' run on ConnessioneDB meanwhile.
        Dim Rilevatore = Comando.ExecuteReader

        If Rilevatore.HasRows Then
            Do While Rilevatore.Read
                ' Each value is written to the last row, which is the row just added as long as
                ' the grid keeps no trailing new-row line.
                Griglia.Rows.Add(1)
                ' Own documents (DocumentoDaTerzi = 0) are described by type, number plus series
                ' and date, e.g. "Fattura", 12 and "A" give "Fattura n° 12A del " followed by the
                ' date; third-party ones use their external reference, or an empty text when it is
                ' null or empty.
                If Rilevatore("DocumentoDaTerzi") = 0 Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Rilevatore("TipoDocumento") & " n° " & Rilevatore("NumeroDocumento") & Rilevatore("SerieDocumento") & " del " & Rilevatore("DataDocumento")
                Else
                    If Not IsDBNull(Rilevatore("Riferimento")) Then
                        If Rilevatore("Riferimento") <> "" Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Rilevatore("Riferimento") & " n° " & Rilevatore("NumeroRiferimento") & " del " & Rilevatore("DataRiferimento")
                        Else
                            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ""
                        End If
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ""
                    End If
                End If
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = Rilevatore("Indice")
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = Rilevatore("TotaleIva")
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = Rilevatore("TotaleImponibile")
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = Rilevatore("TotaleDocumento")
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = Rilevatore("EsigibilitaIva")
                ' Split-payment flag; a value of 1 makes the rebuild write zero deductible VAT for
                ' this document.
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = Rilevatore("SplitPayment")
                ' For a self-invoice the customer cell shows the reference of the source document
                ' instead of the company name; a null typology falls back to the company name.
                If Not IsDBNull(Rilevatore("Tipologia")) Then
                    If Rilevatore("Tipologia") = "Autofattura" Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = "rif. " & Rilevatore("Riferimento") & " N° " & Rilevatore("NumeroRiferimento") & " del " & Rilevatore("DataRiferimento")
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = Rilevatore("RagioneSociale")
                    End If
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = Rilevatore("RagioneSociale")
                End If
                ' The settlement date is the stored DataLiquidazioneIva in short date form when
                ' present, otherwise the document date, so the rebuild always has a date to parse.
                If Not IsDBNull(Rilevatore("DataLiquidazioneIva")) Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = FormatDateTime(Rilevatore("DataLiquidazioneIva"), 2) 'data
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = Rilevatore("DataDocumento") 'data
                End If
                Griglia.Rows(Griglia.RowCount - 1).Cells(10).Value = Rilevatore("RegistroIva")
                Griglia.Rows(Griglia.RowCount - 1).Cells(11).Value = Rilevatore("CreaCredito")
                Griglia.Rows(Griglia.RowCount - 1).Cells(12).Value = Rilevatore("CreaDebito")

                ' Internal reference text is built the same way as for third-party documents, but
                ' for every row, and becomes RiferimentoInterno in the insert.
                If Not IsDBNull(Rilevatore("Riferimento")) Then
                    If Rilevatore("Riferimento") <> "" Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(13).Value = Rilevatore("Riferimento") & " n° " & Rilevatore("NumeroRiferimento") & " del " & Rilevatore("DataRiferimento")
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(13).Value = ""
                    End If
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(13).Value = ""
                End If
                Griglia.Rows(Griglia.RowCount - 1).Cells(14).Value = Rilevatore("TipoDocumento")
                Griglia.Rows(Griglia.RowCount - 1).Cells(15).Value = Rilevatore("NumeroDocumento")
                Griglia.Rows(Griglia.RowCount - 1).Cells(16).Value = Rilevatore("SerieDocumento")
                ' Format 2 of FormatDateTime is the short date, which the rebuild parses back with
                ' DateValue.
                Griglia.Rows(Griglia.RowCount - 1).Cells(17).Value = FormatDateTime(Rilevatore("DataDocumento"), 2) 'data
                Griglia.Rows(Griglia.RowCount - 1).Cells(18).Value = Rilevatore("DocumentoDaTerzi")
                Griglia.Rows(Griglia.RowCount - 1).Cells(19).Value = Rilevatore("Tipologia")
                ' Net amount to pay; when non-zero it replaces the document total as the
                ' settlement total.
                Griglia.Rows(Griglia.RowCount - 1).Cells(20).Value = Rilevatore("NettoDaPagare")

            Loop
        End If
        ' Closing the reader frees the connection for the adapter fill that follows on the same
        ' ConnessioneDB.
        Rilevatore.Close()

        ' GrigliaIvaDocumenti must be loaded before any rebuild, since
        ' CalcolaTotaleIvaACreditoDebito reads only that grid.
        AggiornaGrigliaIvaDocumenti()

        Griglia.Visible = True
        NumeroRecord.Text = Griglia.RowCount
        Griglia.ClearSelection()
        ProgressBarMenu.Value = 0
        ' Progress maximum equals the row count because the rebuild advances the bar once per row.
        ProgressBarMenu.Maximum = Griglia.RowCount
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces the whole settlement table with rows derived from the two grids as loaded on
    ''' opening, so documents changed after opening are not reflected until the form is reopened.
    ''' </summary>
    Private Sub RiallineaSituazione_Click(sender As Object, e As System.EventArgs) Handles RiallineaSituazione.Click
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand 'dichiaro l'oggetto command

        ' The read-only licence type may view the list but not rewrite the table.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If MsgBox("Attenzione, riallineare la liquidazione iva in base ai documenti creati e le loro attuali regole di comportamento?", vbQuestion + vbYesNo) = vbNo Then Exit Sub

        'cancello situazione precedente
        g_Comando = "DELETE From TabellaLiquidazioneIva Where Indice > 0 "
        ' Deletes every settlement row with a positive index before any insert, so the table is
        ' rebuilt only from the grid rows.
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        ' Lets the form repaint after the confirmation dialog closes and before the long loop
        ' starts.
        Application.DoEvents()

        Cursor = Cursors.WaitCursor
        Dim StringaSql1 As String = ""
        Dim UltimoNumero As Integer = 0
        Dim ContatoreRiga As Integer = 0
        Dim Totale As Double
        Dim TotaleDocumento As Double
        Dim ScostamentoDepositoCauzionale As Double

        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0
        ' Disabling the form blocks clicks and edits on the grids while rows are read and batches
        ' are sent.
        Enabled = False
        For Riga = 0 To Griglia.RowCount - 1
            TotaleDocumento = 0
            ' Statements for several rows are appended to one text, each ending with ";", and sent
            ' to the server as one command per batch.
            StringaSql1 &= "INSERT INTO TabellaLiquidazioneIva (IndiceDocumento, Tipo, RiferimentoInterno, Documento, Numero, Serie, Data, Cliente, Totale, Iva, IvaADebito, IvaACredito, EsigibilitaIva, TipoMovimento, DataLiquidazioneIva, SplitPayment) "
            StringaSql1 &= "VALUES ("
            ' Val turns the formatted index text into a number, so the IndiceDocumento value is
            ' written unquoted.
            StringaSql1 &= "" & Val(Griglia.Rows(Riga).Cells(1).FormattedValue) & ", " 'IndiceDocumento
            ' Maps the register name to the movement type; "+" and "-" variants of a register
            ' share the same type.
            Select Case Griglia.Rows(Riga).Cells(10).FormattedValue
                Case "Vendite +", "Vendite -"
                    StringaSql1 &= "'Vendita', "
                Case "Acquisti +", "Acquisti -"
                    StringaSql1 &= "'Acquisto', "
                Case "Corrispettivi (Vendite) +", "Corrispettivi (Vendite) -"
                    StringaSql1 &= "'Corrispettivo', "
            End Select
            ' ConvertiInStringa prepares each text value placed inside single quotes in the
            ' statement.
            StringaSql1 &= "'" & ConvertiInStringa(Griglia.Rows(Riga).Cells(13).FormattedValue) & "', " 'RiferimentoInterno
            StringaSql1 &= "'" & ConvertiInStringa(Griglia.Rows(Riga).Cells(14).FormattedValue) & "', " 'Documento
            StringaSql1 &= "'" & ConvertiInStringa(Griglia.Rows(Riga).Cells(15).FormattedValue) & "', " 'Numero
            StringaSql1 &= "'" & ConvertiInStringa(Griglia.Rows(Riga).Cells(16).FormattedValue) & "', " 'Serie
            ' The short date text in cell 17 is parsed with DateValue and turned into the MySQL
            ' date form by ConvertiInDataPerDBMySQL.
            StringaSql1 &= "'" & ConvertiInDataPerDBMySQL(DateValue(Griglia.Rows(Riga).Cells(17).FormattedValue)) & "', " 'Data
            StringaSql1 &= "'" & ConvertiInStringa(Griglia.Rows(Riga).Cells(8).FormattedValue) & "', " 'Cliente
            ' The settlement total is the net amount when it is non-zero, else the document total,
            ' e.g. net 0 and total 122 give 122, net 100 and total 122 give 100.
            If Not ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(20).FormattedValue) = 0 Then
                ScostamentoDepositoCauzionale = ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(20).FormattedValue) 'netto deposito cauzionale
            Else
                ScostamentoDepositoCauzionale = ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(4).FormattedValue) 'totale documento
            End If

            'caso split payment
            If Val(Griglia.Rows(Riga).Cells(7).FormattedValue) = 1 Then
                Totale = 0
            Else
                ' Otherwise the VAT is the sum of this document's VAT lines weighted by each
                ' code's deductible percentage.
                Totale = CalcolaTotaleIvaACreditoDebito(Val(Griglia.Rows(Riga).Cells(1).FormattedValue))
            End If

            ' Sales and receipts registers fill IvaADebito and leave IvaACredito null, purchases
            ' do the opposite; the "-" registers negate total, VAT and the debit or credit amount,
            ' e.g. 22 becomes -22.
            Select Case Griglia.Rows(Riga).Cells(10).FormattedValue
                Case "Vendite +"
                    ' Str always writes a period as decimal separator, whatever the regional
                    ' settings, which the SQL statement needs; for positive numbers it adds a
                    ' leading space.
                    StringaSql1 &= "" & Str(ScostamentoDepositoCauzionale) & ", " 'Totale
                    StringaSql1 &= "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(2).FormattedValue)) & ", " 'Tot Iva
                    StringaSql1 &= "" & Str(Totale) & ", " 'Iva A Debito    
                    StringaSql1 &= "null, " 'Iva A Credito                               
                Case "Vendite -"
                    StringaSql1 &= "" & Str(ScostamentoDepositoCauzionale * -1) & ", " 'Totale
                    StringaSql1 &= "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(2).FormattedValue) * -1) & ", " 'Tot Iva
                    StringaSql1 &= "" & Str(Totale * -1) & ", " 'Iva A Debito       
                    StringaSql1 &= "null, " 'Iva A Credito                               
                Case "Acquisti +"
                    StringaSql1 &= "" & Str(ScostamentoDepositoCauzionale) & ", " 'Totale
                    StringaSql1 &= "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(2).FormattedValue)) & ", " 'Tot Iva
                    StringaSql1 &= "null, " 'Iva A Debito  
                    StringaSql1 &= "" & Str(Totale) & ", " 'Iva A Credito  
                Case "Acquisti -"
                    StringaSql1 &= "" & Str(ScostamentoDepositoCauzionale * -1) & ", " 'Totale
                    StringaSql1 &= "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(2).FormattedValue) * -1) & ", " 'Tot Iva 
                    StringaSql1 &= "null, " 'Iva A Debito  
                    StringaSql1 &= "" & Str(Totale * -1) & ", " 'Iva A Credito  
                Case "Corrispettivi (Vendite) +"
                    StringaSql1 &= "" & Str(ScostamentoDepositoCauzionale) & ", " 'Totale
                    StringaSql1 &= "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(2).FormattedValue)) & ", " 'Tot Iva
                    StringaSql1 &= "" & Str(Totale) & ", " 'Iva A Debito    
                    StringaSql1 &= "null, " 'Iva A Credito                               
                Case "Corrispettivi (Vendite) -"
                    StringaSql1 &= "" & Str(ScostamentoDepositoCauzionale * -1) & ", " 'Totale
                    StringaSql1 &= "" & Str(ConvertiInNumeroPerDB(Griglia.Rows(Riga).Cells(2).FormattedValue) * -1) & ", " 'Tot Iva
                    StringaSql1 &= "" & Str(Totale * -1) & ", " 'Iva A Debito       
                    StringaSql1 &= "null, " 'Iva A Credito                               
            End Select
            ' Esigibilità text, movement type 'Documento', settlement date and split-payment flag
            ' close the values list in the same order as the column list.
            StringaSql1 &= "'" & ConvertiInStringa(Griglia.Rows(Riga).Cells(5).FormattedValue) & "', " 'esigibilita
            StringaSql1 &= "'Documento', "
            StringaSql1 &= "'" & ConvertiInDataPerDBMySQL(DateValue(Griglia.Rows(Riga).Cells(9).FormattedValue)) & "', " 'data liquidazione
            StringaSql1 &= "" & Val(Griglia.Rows(Riga).Cells(7).FormattedValue) & " " 'SplitPayment
            StringaSql1 &= ");"
            ' UltimoNumero counts all rows processed, ContatoreRiga only the rows in the current
            ' unsent batch.
            UltimoNumero += 1 'contatore riga
            ContatoreRiga += 1 'contatore riga
            ' Sends a batch after every 100th row, then starts a new text and a new batch count.
            If UltimoNumero Mod 100 = 0 Then
                Comando.CommandText = StringaSql1
                Comando.Connection = ConnessioneDB
                Comando.ExecuteNonQuery()
                Comando.Dispose()
                StringaSql1 = ""
                ContatoreRiga = 0
            ElseIf UltimoNumero > Val(Griglia.RowCount) - Val(Griglia.RowCount) Mod 100 And ContatoreRiga = Val(Griglia.RowCount) Mod 100 Then
                Comando.CommandText = StringaSql1
                Comando.Connection = ConnessioneDB
                Comando.ExecuteNonQuery()
                Comando.Dispose()
                StringaSql1 = ""
                ContatoreRiga = 0
            End If
            ' One step per row, matching the maximum set before the loop.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ProgressBarMenu.Refresh()
        Next

        ' Raises the shared flag that the register must be refreshed, then re-enables the form.
        g_AggiornaRegistroIvaPerModificaDocumento = True
        Enabled = True

        ' Stores "NO" for EseguireRiallineamentoRegistroIva once the rebuild has completed.
        ScriviVarString("EseguireRiallineamentoRegistroIva", "NO")
        If g_DisabilitaLogOperazioni = False Then ScriviLog(g_Utente, My.Computer.Name, Date.Now(), "Riallineamento registro iva")
        ' Redraws F_PrimoAvvio so it shows the state after the rebuild.
        F_PrimoAvvio.DisegnaForm()
        Cursor = Cursors.Default
        MsgBox("Riallineamento eseguito con successo!", MsgBoxStyle.Information)
        ProgressBarMenu.Value = 0
    End Sub

    Private Sub Griglia_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        ' Clearing the selection on mouse up and on every selection change keeps the grid
        ' display-only, with no row highlighted.
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_SelectionChanged(sender As Object, e As EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub

    ''' <summary>
    ''' Loads every VAT line of the documents with a VAT register into GrigliaIvaDocumenti, bound
    ''' through a DataView on a new DataSet.
    ''' </summary>
    Sub AggiornaGrigliaIvaDocumenti()
        Dim StringaSql As String

        GrigliaIvaDocumenti.DataSource = Nothing
        GrigliaIvaDocumenti.RowCount = 1
        GrigliaIvaDocumenti.CurrentCell = Nothing
        GrigliaIvaDocumenti.ColumnCount = 0
        GrigliaIvaDocumenti.Refresh()
        GrigliaIvaDocumenti.AutoGenerateColumns = False

        ' The left join keeps VAT lines whose type has no parameters row, while the register
        ' filter and the two inner joins keep only lines of existing documents of typed documents.
        StringaSql = "Select * FROM ((TabellaIvaDelDocumento LEFT JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaIvaDelDocumento.CodiceDocumento) " &
                     " INNER JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaIvaDelDocumento.CodiceDocumento) " &
                     " INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaIvaDelDocumento.IndiceDocumento " &
                     " where RegistroIva <> '' ORDER BY TabellaIvaDelDocumento.IndiceDocumento DESC"

        ' A failing query or fill shows only the error message; the grid then stays without data.
        Try
            Dim DataSetGriglia As New DataSet
            Dim DataAdapterGriglia = New MySql.Data.MySqlClient.MySqlDataAdapter(StringaSql, ConnessioneDB)
            DataAdapterGriglia.Fill(DataSetGriglia, "TabellaIvaDelDocumento")

            Dim ColumnIndice As DataGridViewTextBoxColumn
            Dim ColumnIndiceDocumento As DataGridViewTextBoxColumn

            Dim ColumnCodice As DataGridViewTextBoxColumn
            Dim ColumnValore As DataGridViewTextBoxColumn
            Dim ColumnImporto As DataGridViewTextBoxColumn


            ColumnIndice = New DataGridViewTextBoxColumn()
            ColumnIndice.DataPropertyName = "Indice"
            ColumnIndice.HeaderText = "Indice"
            ColumnIndice.Name = "Indice"

            Dim i As Integer = 1
            ColumnIndiceDocumento = New DataGridViewTextBoxColumn()
            ColumnIndiceDocumento.DataPropertyName = "IndiceDocumento"
            ColumnIndiceDocumento.HeaderText = "IndiceDocumento"
            ColumnIndiceDocumento.Name = "IndiceDocumento"
            ColumnIndiceDocumento.Width = 100

            ColumnCodice = New DataGridViewTextBoxColumn()
            ColumnCodice.DataPropertyName = "Codice"
            ColumnCodice.HeaderText = "Codice"
            ColumnCodice.Name = "Codice"
            ColumnCodice.Width = 100

            ColumnValore = New DataGridViewTextBoxColumn()
            ColumnValore.DataPropertyName = "Valore"
            ColumnValore.HeaderText = "Valore"
            ColumnValore.Name = "Valore"
            ColumnValore.Width = 100

            ColumnImporto = New DataGridViewTextBoxColumn()
            ColumnImporto.DataPropertyName = "Importo"
            ColumnImporto.HeaderText = "Importo"
            ColumnImporto.Name = "Importo"
            ColumnImporto.Width = 100

            ' Cell indexes follow this order: 1 is IndiceDocumento, 2 the VAT code and 4 the
            ' amount, as CalcolaTotaleIvaACreditoDebito expects.
            GrigliaIvaDocumenti.Columns.Insert(0, ColumnIndice)
            GrigliaIvaDocumenti.Columns.Insert(1, ColumnIndiceDocumento)
            GrigliaIvaDocumenti.Columns.Insert(2, ColumnCodice)
            GrigliaIvaDocumenti.Columns.Insert(3, ColumnValore)
            GrigliaIvaDocumenti.Columns.Insert(4, ColumnImporto)

            GrigliaIvaDocumenti.DataSource = DataSetGriglia.Tables("TabellaIvaDelDocumento").DefaultView


        Catch EX As Exception
            MessageBox.Show(EX.Message)
        Finally

        End Try

        ' Hides the table's own Indice column, which no other code in this class reads.
        GrigliaIvaDocumenti.Columns(0).Visible = False
        GrigliaIvaDocumenti.ClearSelection()
    End Sub

    ''' <summary>
    ''' Returns the deductible VAT of one document by summing its rows in GrigliaIvaDocumenti, each
    ''' amount scaled by its code's percentage; a document with no rows gives 0.
    ''' </summary>
    Function CalcolaTotaleIvaACreditoDebito(IndiceDocumentoTMP As Long) As Double
        Dim Totale As Double = 0
        Dim Deducibilita As Double

        ' Scans every row for each call, so the rebuild cost grows with documents times VAT lines.
        For Riga = 0 To GrigliaIvaDocumenti.RowCount - 1

            ' Compares the raw cell value, converted by Val, with the index passed in from Griglia
            ' column 1.
            If Val(GrigliaIvaDocumenti.Rows(Riga).Cells(1).Value) = IndiceDocumentoTMP Then
                Deducibilita = TrovaPercentualeDetrazioneCodiceIva(GrigliaIvaDocumenti.Rows(Riga).Cells(2).FormattedValue)
                ' Each amount is weighted by its percentage, e.g. an amount of 22 with 50 percent
                ' deductible adds 22 / 100 * 50 = 11.
                Totale += (ConvertiInNumeroPerDB(GrigliaIvaDocumenti.Rows(Riga).Cells(4).FormattedValue) / 100) * Deducibilita
            End If

        Next

        CalcolaTotaleIvaACreditoDebito = Totale

    End Function


End Class
