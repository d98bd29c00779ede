' Builds a read-only statement of documents, their due instalments and the payments recorded
' against each instalment, by reading the flat rows of GrigliaTemp and writing a grouped,
' formatted view into Griglia. DimensionaGriglia must run first, because CompilaGriglia and
' ControllaEsistenzaPagamentiAssociati write to fixed column positions 0 to 8 that only it
' creates. CompilaGriglia walks GrigliaTemp once. Whenever the document index changes it adds a
' document header, an optional down-payment row and a party row, and it then adds one instalment
' row per source row. For each instalment it calls ControllaEsistenzaPagamentiAssociati, which
' appends the matching payments from DataTableTabellaPagamentiScadenze, and both methods add into
' the form-level totals TotaleAvereTMP, TotaleDareTMP, TotaleAvereSaldatoTMP and
' TotaleDareSaldatoTMP.
Partial Public Class F_SituazioneCompletaPagamentiDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column positions in the rows of GrigliaTemp, the source grid that CompilaGriglia reads;
    ''' positions 0 to 4 and 16 are read there with literal indexes instead, so a change to the
    ''' source layout has to update both.
    ''' </summary>
    Private Const NumeroColonnaTabellaDocumentiRagioneSociale As Integer = 10

    Private Const NumeroColonnaTabellaDocumentiPartitaIva As Integer = 11

    Private Const NumeroColonnaTabellaDocumentiCodiceFiscale As Integer = 12

    Private Const NumeroColonnaTabellaDocumentiPagamento As Integer = 14

    Private Const NumeroColonnaTabellaDocumentiTotaleDocumento As Integer = 19

    Private Const NumeroColonnaTabellaDocumentiNettoDaPagare As Integer = 20

    ''' <summary>
    ''' From here the positions hold instalment fields of the same flat row, so each GrigliaTemp row
    ''' carries one instalment together with the data of its document, repeated on every instalment
    ''' row.
    ''' </summary>
    Private Const NumeroColonnaTabellaScadenzeIndice As Integer = 21

    Private Const NumeroColonnaTabellaScadenzeData As Integer = 23

    Private Const NumeroColonnaTabellaScadenzeDescrizione255 As Integer = 24

    Private Const NumeroColonnaTabellaScadenzeIndiceAnagrafica As Integer = 25

    Private Const NumeroColonnaTabellaScadenzeDare As Integer = 27

    Private Const NumeroColonnaTabellaScadenzeAvere As Integer = 28

    Private Const NumeroColonnaTabellaScadenzeResiduoDaPagare As Integer = 29

    Private Const NumeroColonnaTabellaScadenzeRiferimentoDocumentoInterno As Integer = 31

    Private Const NumeroColonnaTabellaScadenzeRiferimentoDocumentoFornitore As Integer = 32

    Private Const NumeroColonnaTabellaScadenzeAperta As Integer = 33

    Private Const NumeroColonnaTabellaScadenzeSaldata As Integer = 34

    Private Const NumeroColonnaTabellaScadenzeInsoluta As Integer = 35

    ''' <summary>
    ''' Flag columns are read as numbers with Val and passed to Converti10 to obtain a Boolean.
    ''' </summary>
    Private Const NumeroColonnaTabellaParametriDocumentiDebito As Integer = 36

    Private Const NumeroColonnaTabellaParametriDocumentiCredito As Integer = 37

    Private Const NumeroColonnaTabellaDocumentiCodiceDocumento As Integer = 38

    Private Const NumeroColonnaTabellaParametriDocumentiDaTerzi As Integer = 39

    ''' <summary>
    ''' Rebuilds Griglia as an unbound grid with nine columns in a fixed order: 0 status image, 1
    ''' row kind, 2 document or instalment index, 3 description, 4 amount due, 5 Avere, 6 Dare, 7
    ''' residual, 8 paid flag. The fill code addresses cells by these positions, so inserting or
    ''' reordering a column here shifts every write in CompilaGriglia and
    ''' ControllaEsistenzaPagamentiAssociati.
    ''' </summary>
    Public Sub DimensionaGriglia()
        ' Detaching the data source and dropping all columns also removes the rows, so a new
        ' CompilaGriglia run after this starts from an empty grid instead of appending to the old
        ' rows.
        Griglia.DataSource = Nothing

        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        Griglia.Refresh()
        ' With automatic generation off, only the columns inserted below exist, even if a data
        ' source is set later.
        Griglia.AutoGenerateColumns = False

        ' ImmagineApriDoc is only the column default; every row added later sets its own status or
        ' blank image in cell 0.
        Dim ColonnaStato As New DataGridViewImageColumn
        ColonnaStato.Image = ImmagineApriDoc.Image
        ColonnaStato.DataPropertyName = ""
        ColonnaStato.HeaderText = ""
        ColonnaStato.Name = ""
        ColonnaStato.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The width is the value of this constant, 25 pixels.
        ColonnaStato.Width = NumeroColonnaTabellaScadenzeIndiceAnagrafica

        Dim ColonnaTipoRiga As New DataGridViewTextBoxColumn
        ColonnaTipoRiga.HeaderText = "TipoRiga"
        ColonnaTipoRiga.Width = 100

        Dim ColonnaIndiceDocumento As New DataGridViewTextBoxColumn
        ColonnaIndiceDocumento.HeaderText = "IndiceDocumento"
        ColonnaIndiceDocumento.Width = 100

        Dim ColonnaDocumento As New DataGridViewTextBoxColumn
        ColonnaDocumento.HeaderText = "Documento - Tipo di pagamento"
        ColonnaDocumento.Width = 561
        ' Fill mode lets the description column absorb the width left over by the fixed 100-pixel
        ' amount columns.
        ColonnaDocumento.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' The four amount columns share the currency format g_FormatoValuta and a bold font, with
        ' selection colours equal to the normal ones so a selected row does not change how amounts
        ' look: black due, green Avere, red Dare, grey residual.
        Dim ColonnaDovuto As New DataGridViewTextBoxColumn
        ColonnaDovuto.HeaderText = "Dovuto"
        ColonnaDovuto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaDovuto.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaDovuto.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)
        ColonnaDovuto.DefaultCellStyle.BackColor = Color.White
        ColonnaDovuto.DefaultCellStyle.ForeColor = Color.Black
        ColonnaDovuto.DefaultCellStyle.SelectionBackColor = Color.White
        ColonnaDovuto.DefaultCellStyle.SelectionForeColor = Color.Black
        ColonnaDovuto.Width = 100

        Dim ColonnaAvere As New DataGridViewTextBoxColumn
        ColonnaAvere.HeaderText = "Avere"
        ColonnaAvere.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaAvere.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaAvere.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)
        ColonnaAvere.DefaultCellStyle.BackColor = Color.White
        ColonnaAvere.DefaultCellStyle.ForeColor = Color.Green
        ColonnaAvere.DefaultCellStyle.SelectionBackColor = Color.White
        ColonnaAvere.DefaultCellStyle.SelectionForeColor = Color.Green
        ColonnaAvere.Width = 100

        Dim ColonnaDare As New DataGridViewTextBoxColumn
        ColonnaDare.HeaderText = "Dare"
        ColonnaDare.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaDare.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaDare.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)
        ColonnaDare.DefaultCellStyle.BackColor = Color.White
        ColonnaDare.DefaultCellStyle.ForeColor = Color.Red
        ColonnaDare.DefaultCellStyle.SelectionBackColor = Color.White
        ColonnaDare.DefaultCellStyle.SelectionForeColor = Color.Red
        ColonnaDare.Width = 100

        Dim ColonnaResiduo As New DataGridViewTextBoxColumn
        ColonnaResiduo.HeaderText = "Residuo"
        ColonnaResiduo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaResiduo.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaResiduo.DefaultCellStyle.Font = New Font("Arial", 8, FontStyle.Bold)
        ColonnaResiduo.DefaultCellStyle.BackColor = Color.White
        ColonnaResiduo.DefaultCellStyle.ForeColor = Color.Gray
        ColonnaResiduo.DefaultCellStyle.SelectionBackColor = Color.White
        ColonnaResiduo.DefaultCellStyle.SelectionForeColor = Color.Gray
        ColonnaResiduo.Width = 100

        Dim ColonnaPagata As New DataGridViewTextBoxColumn
        ColonnaPagata.HeaderText = "Pagata"
        ColonnaPagata.Width = 100


        Griglia.Columns.Insert(0, ColonnaStato)
        Griglia.Columns.Insert(1, ColonnaTipoRiga)
        Griglia.Columns.Insert(2, ColonnaIndiceDocumento)
        Griglia.Columns.Insert(3, ColonnaDocumento)
        Griglia.Columns.Insert(4, ColonnaDovuto)
        Griglia.Columns.Insert(5, ColonnaAvere)
        Griglia.Columns.Insert(6, ColonnaDare)
        Griglia.Columns.Insert(7, ColonnaResiduo)
        Griglia.Columns.Insert(8, ColonnaPagata)

        ' Kind, index and paid flag are hidden: they hold per-row data that the user does not see.
        Griglia.Columns(1).Visible = False
        Griglia.Columns(2).Visible = False
        Griglia.Columns(8).Visible = False

        ' Sorting is disabled on every column because the rows form ordered groups of document,
        ' party, instalment and payments that a sort would break apart.
        For Colonna = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Colonna).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Appends the statement rows to Griglia from GrigliaTemp and expects the nine columns from
    ''' DimensionaGriglia. Rows of the same document must be adjacent in GrigliaTemp, because a
    ''' header is added only when the document index differs from that of the previous row; a
    ''' document split into two runs gets two headers. The running totals are not zeroed here, so
    ''' each call adds onto whatever values they already hold.
    ''' </summary>
    Public Sub CompilaGriglia()
        Dim TMPAcconto As Double
        Dim TMPAvere As Double
        Dim TMPDare As Double
        Dim TMPRiferimentoDocumento As String
        Dim TMPFlagDaTerzi As Boolean
        Dim TMPFlagDebito As Boolean
        Dim TMPFlagCredito As Boolean
        Dim TMPIndice As Integer
        Dim TMPIndiceScadenza As Integer
        Dim TMPFlagScadenzaAperta As Boolean
        Dim TMPFlagScadenzaSaldata As Boolean
        Dim TMPFlagScadenzaInsoluta As Boolean
        Dim TMPTipoDocumento As String
        Dim TMPNumeroDocumento As String
        ' Declared as String but compared with numbers below; the initial "0" equals 0 there,
        ' which makes the first source row always open a new document group.
        Dim TMPCodiceDocumentoPrecedente As String = 0
        Dim TMPDataDocumento As String
        Dim TMPTipoPagamento As String
        Dim TMPTotaleDocumento As Double
        Dim TMPNettoDaPagare As Double
        Dim TMPRiferimentoDocumento_Fornitore As String
        Dim TMPRiferimentoDocumento_Interno As String
        Dim TMPRagioneSociale As String
        Dim TMPPartitaIva As String
        Dim TMPCodiceFiscale As String
        Dim TMPCodiceDocumento As String
        Dim TMPTotaleDocumentoDaPagare As Double
        Dim TMPTotaleScadenza As Double

        ' One progress step per source row, matching the increment at the end of the loop.
        ProgressBarMenu.Maximum = GrigliaTemp.RowCount
        ProgressBarMenu.Value = 0

        Cursor = Cursors.WaitCursor

        If GrigliaTemp.RowCount > 0 Then

            For Riga = 0 To GrigliaTemp.RowCount - 1
                ' DaTerzi selects the header text format, while Credito and Debito decide which
                ' running total the document feeds and the colour of an open residual.
                TMPFlagDaTerzi = Converti10(Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaParametriDocumentiDaTerzi).FormattedValue))
                TMPFlagDebito = Converti10(Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaParametriDocumentiDebito).FormattedValue))
                TMPFlagCredito = Converti10(Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaParametriDocumentiCredito).FormattedValue))
                ' Column 0 is the document index that drives grouping; columns 1 to 4 give type,
                ' number, date and payment type for the header text.
                TMPIndice = Val(GrigliaTemp.Rows(Riga).Cells(0).FormattedValue)
                TMPCodiceDocumento = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaDocumentiCodiceDocumento).FormattedValue
                TMPTipoDocumento = GrigliaTemp.Rows(Riga).Cells(1).FormattedValue
                TMPTipoPagamento = GrigliaTemp.Rows(Riga).Cells(4).FormattedValue
                TMPNumeroDocumento = GrigliaTemp.Rows(Riga).Cells(2).FormattedValue
                TMPDataDocumento = GrigliaTemp.Rows(Riga).Cells(3).FormattedValue
                TMPRiferimentoDocumento = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaDocumentiPagamento).FormattedValue

                ' A non-empty reference gets a " - " prefix so it can be appended directly to the
                ' header text; an empty one adds nothing.
                If TMPRiferimentoDocumento <> "" Then
                    TMPRiferimentoDocumento = " - " & TMPRiferimentoDocumento
                End If

                ' The down payment is converted only when column 16 holds non-blank text.
                If Trim(GrigliaTemp.Rows(Riga).Cells(16).FormattedValue) <> "" Then
                    TMPAcconto = ConvertiInNumero(GrigliaTemp.Rows(Riga).Cells(16).FormattedValue)
                End If

                TMPTotaleDocumento = ConvertiInNumero(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaDocumentiTotaleDocumento).FormattedValue)
                TMPNettoDaPagare = ConvertiInNumero(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaDocumentiNettoDaPagare).FormattedValue)

                ' The net amount is used when it is non-zero, otherwise the document total: total
                ' 1220 with net 0 gives 1220, and total 1220 with net 1000 gives 1000.
                If TMPNettoDaPagare = 0 Then
                    TMPTotaleDocumentoDaPagare = TMPTotaleDocumento
                Else
                    TMPTotaleDocumentoDaPagare = TMPNettoDaPagare
                End If

                TMPRiferimentoDocumento_Fornitore = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeRiferimentoDocumentoFornitore).FormattedValue
                TMPRiferimentoDocumento_Interno = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeRiferimentoDocumentoInterno).FormattedValue

                TMPRagioneSociale = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaDocumentiRagioneSociale).FormattedValue
                TMPPartitaIva = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaDocumentiPartitaIva).FormattedValue
                TMPCodiceFiscale = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaDocumentiCodiceFiscale).FormattedValue

                ' Instalment index and state flags; the icon, the residual colour and the
                ' insolvent deduction below depend on them.
                TMPIndiceScadenza = Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeIndice).FormattedValue)
                TMPFlagScadenzaAperta = Converti10(Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeAperta).FormattedValue))
                TMPFlagScadenzaSaldata = Converti10(Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeSaldata).FormattedValue))
                TMPFlagScadenzaInsoluta = Converti10(Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeInsoluta).FormattedValue))


                ' New document group: the header, the optional down-payment row and the party row
                ' are added only for the first row of each document index.
                If TMPCodiceDocumentoPrecedente = 0 Or TMPCodiceDocumentoPrecedente <> TMPIndice Then

                    'DOCUMENTO
                    Griglia.Rows.Add(1)
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineApriDoc.Image

                    ' Credit documents use the type description; other documents use the document
                    ' code, and third-party ones lead with the supplier's reference and put the
                    ' internal data in parentheses. TMPTipoPagamento follows the number directly,
                    ' with no separator.
                    If TMPFlagCredito = True Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = "Documento"
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = TMPIndice
                        Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = TMPTipoDocumento & " N° " & TMPNumeroDocumento & TMPTipoPagamento & " del " & TMPDataDocumento & TMPRiferimentoDocumento
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = "Documento"
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = TMPIndice
                        If TMPFlagDaTerzi = True Then
                            Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = TMPRiferimentoDocumento_Fornitore & " (" & TMPCodiceDocumento & " N° " & TMPNumeroDocumento & TMPTipoPagamento & " del " & TMPDataDocumento & ")" & TMPRiferimentoDocumento
                        Else
                            Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = TMPCodiceDocumento & " N° " & TMPNumeroDocumento & TMPTipoPagamento & " del " & TMPDataDocumento & TMPRiferimentoDocumento
                        End If
                    End If

                    Griglia.Item(3, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Bold)

                    ' Column 4 is filled only on header and down-payment rows.
                    Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(TMPTotaleDocumentoDaPagare, g_DecimaliValuta)

                    ' The document adds its amount less the down payment to Avere when it is
                    ' credit and to Dare when it is debit; with both flags set it adds to both,
                    ' with neither to none. A credit document of 1000 with a 200 down payment adds
                    ' 800 to TotaleAvereTMP.
                    If TMPFlagCredito = True Then
                        TotaleAvereTMP = TotaleAvereTMP + TMPTotaleDocumentoDaPagare - TMPAcconto
                    End If
                    If TMPFlagDebito = True Then
                        TotaleDareTMP = TotaleDareTMP + TMPTotaleDocumentoDaPagare - TMPAcconto
                    End If

                    Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.BackColor = Color.WhiteSmoke

                    ' The down-payment row is added only for a positive amount and shows it in
                    ' column 4, directly below the header.
                    If TMPAcconto > 0 Then
                        'ACCONTO
                        Griglia.Rows.Add(1)
                        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image
                        Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = 0
                        Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = "Acconto"
                        Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(TMPAcconto, g_DecimaliValuta)
                    End If

                    'SOGGETTO
                    Griglia.Rows.Add(1)
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image
                    Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = 0
                    ' The tax-code part is appended only when present; the VAT label is written
                    ' even when the VAT number is empty.
                    If TMPCodiceFiscale <> "" Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = TMPRagioneSociale & " P.Iva: " & TMPPartitaIva & " - C.F. " & TMPCodiceFiscale
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = TMPRagioneSociale & " P.Iva: " & TMPPartitaIva
                    End If

                End If

                ' The three amounts pass through FormatNumber and back into Double, which rounds
                ' them to g_DecimaliValuta decimals, so 10.456 with two decimals becomes 10.46.
                ' TMPTotaleScadenza comes from the Dare column, TMPAvere from Avere and TMPDare
                ' from the residual-to-pay column.
                TMPTotaleScadenza = FormatNumber(ConvertiInNumero(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeDare).FormattedValue), g_DecimaliValuta)
                TMPAvere = FormatNumber(ConvertiInNumero(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeAvere).FormattedValue), g_DecimaliValuta)
                TMPDare = FormatNumber(ConvertiInNumero(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeResiduoDaPagare).FormattedValue), g_DecimaliValuta)

                Griglia.Rows.Add(1)

                ' When more than one state flag is set, the last check wins: insolvent over paid
                ' over open.
                If TMPFlagScadenzaAperta = True Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineScadenzaNonPagata.Image
                End If
                If TMPFlagScadenzaSaldata = True Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineScadenzaPagata.Image
                End If
                If TMPFlagScadenzaInsoluta = True Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineScadenzaInsoluta.Image
                End If

                ' Kind "Scadenza" and the instalment index in the hidden columns mark this row as
                ' an instalment.
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = "Scadenza"
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = TMPIndiceScadenza

                ' The description is the due date plus the instalment text, or "Unica scadenza"
                ' when the text is empty.
                If GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeDescrizione255).FormattedValue <> "" Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeData).FormattedValue & " - " & GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeDescrizione255).FormattedValue
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeData).FormattedValue & " - " & "Unica scadenza"
                End If

                ' Avere and Dare cells are filled only for positive amounts and turn grey for paid
                ' instalments, so a zero leaves the cell blank.
                If TMPAvere > 0 Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = FormatNumber(TMPAvere, g_DecimaliValuta)

                    If TMPFlagScadenzaSaldata = True Then
                        Griglia.Item(5, Griglia.RowCount - 1).Style.ForeColor = Color.Gray
                    End If
                End If

                If TMPTotaleScadenza > 0 Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = FormatNumber(TMPTotaleScadenza, g_DecimaliValuta)

                    If TMPFlagScadenzaSaldata = True Then
                        Griglia.Item(6, Griglia.RowCount - 1).Style.ForeColor = Color.Gray
                    End If
                End If

                ' The residual is written even when it is zero.
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = FormatNumber(TMPDare, g_DecimaliValuta)

                ' Open residuals are green for credit documents and red otherwise; the next check
                ' overrides this with grey for paid or insolvent instalments.
                If TMPFlagScadenzaAperta = True Then
                    If TMPFlagCredito = True Then
                        Griglia.Item(7, Griglia.RowCount - 1).Style.ForeColor = Color.Green
                    Else
                        Griglia.Item(7, Griglia.RowCount - 1).Style.ForeColor = Color.Red
                    End If
                End If

                If TMPFlagScadenzaSaldata = True Or TMPFlagScadenzaInsoluta = True Then
                    Griglia.Item(7, Griglia.RowCount - 1).Style.ForeColor = Color.Gray
                End If

                ' An insolvent instalment removes its residual from the document total added in
                ' the header branch: a credit document that added 800, with an insolvent
                ' instalment whose residual is 300, leaves 500 in TotaleAvereTMP.
                If TMPFlagScadenzaInsoluta = True Then
                    If TMPFlagCredito = True Then
                        TotaleAvereTMP = TotaleAvereTMP - TMPDare
                    End If
                    If TMPFlagDebito = True Then
                        TotaleDareTMP = TotaleDareTMP - TMPDare
                    End If
                End If

                ' Hidden column 8 stores the numeric value of the source paid flag.
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = Val(GrigliaTemp.Rows(Riga).Cells(NumeroColonnaTabellaScadenzeSaldata).FormattedValue)

                ' Payments go under Avere when the instalment has a non-zero Avere amount,
                ' otherwise under Dare, and each is compared against that column's amount to tell
                ' partial payments from full ones.
                If TMPAvere <> 0 Then
                    ControllaEsistenzaPagamentiAssociati(TMPIndiceScadenza, "Avere", TMPAvere)
                Else
                    ControllaEsistenzaPagamentiAssociati(TMPIndiceScadenza, "Dare", TMPTotaleScadenza)
                End If

                ' Remembering this index keeps later rows of the same document from repeating the
                ' header rows.
                TMPCodiceDocumentoPrecedente = TMPIndice

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ' DoEvents lets the form repaint the progress bar and the new rows during a long
                ' loop; user input is also processed meanwhile.
                System.Windows.Forms.Application.DoEvents()
            Next
        End If

        ' The cursor is restored even when GrigliaTemp has no rows, because the wait cursor was
        ' set before that check.
        Cursor = Cursors.Default

        TimerProgressBarEsportazione.Start()

    End Sub

    ''' <summary>
    ''' Appends one row per payment linked to the given instalment. Tipo picks the column and the
    ''' total: "Avere" writes column 5 and adds to TotaleAvereSaldatoTMP, "Dare" writes column 6 and
    ''' adds to TotaleDareSaldatoTMP, and any other value adds rows with a description only. With no
    ''' matching payments nothing is added.
    ''' </summary>
    Public Sub ControllaEsistenzaPagamentiAssociati(ByVal IndiceScadenzaTMP As Long, ByVal Tipo As String, ByVal TotaleScadenza As Double)
        ' Val makes the index a plain number in the filter expression; sorting by DataPagamento
        ' and then Indice fixes the order of payments made on the same date.
        Dim Pagamenti() As System.Data.DataRow = DataTableTabellaPagamentiScadenze.Select("IndiceAssociatoScadenza = " & Val(IndiceScadenzaTMP), "DataPagamento, Indice")

        If Pagamenti.Count > 0 Then
            For Each Pagamento As DataRow In Pagamenti

                Griglia.Rows.Add(1)
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = ""
                ' Each payment is labelled on its own, and only one whose amount equals the
                ' instalment amount is called "Saldo": an instalment of 500 paid as 200 and 300
                ' gives two "Parziale" rows, even though together they settle it.
                If Pagamento.Item("ImportoPagamento") <> TotaleScadenza Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = "    » Parziale:  " & Pagamento.Item("DataPagamento") & " " & Pagamento.Item("DescrizionePagamento")
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = "    » Saldo:  " & Pagamento.Item("DataPagamento") & " " & Pagamento.Item("DescrizionePagamento")
                End If

                If Tipo = "Avere" Then
                    ' Amounts get a leading "- " and grey text so they read as deductions from the
                    ' instalment above, while the running totals add them as positive values.
                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = "- " & FormatNumber(Pagamento.Item("ImportoPagamento"), g_DecimaliValuta)
                    Griglia.Item(5, Griglia.RowCount - 1).Style.ForeColor = Color.Gray
                    TotaleAvereSaldatoTMP = TotaleAvereSaldatoTMP + Pagamento.Item("ImportoPagamento")
                End If

                If Tipo = "Dare" Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = "- " & FormatNumber(Pagamento.Item("ImportoPagamento"), g_DecimaliValuta)
                    Griglia.Item(6, Griglia.RowCount - 1).Style.ForeColor = Color.Gray
                    TotaleDareSaldatoTMP = TotaleDareSaldatoTMP + Pagamento.Item("ImportoPagamento")
                End If

            Next
        End If
    End Sub

End Class
