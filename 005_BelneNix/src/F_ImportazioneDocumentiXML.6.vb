' Imports one invoice from an Italian electronic-invoice XML, already loaded into TreeView1, into
' the F_Documenti document form, and drives this form's selection combos and payment grid.
' ImportaDocumentiSemplificati walks the tree by node keys and fills the supplier header. For the
' body whose label matches the FattureInXml selection, it adds one grid row per DatiBeniServizi
' element. Each row's VAT code comes from TrovaCodiceIvaDaInserire when a rate is given, or from
' TrovaCodiceIvaFESemplificata when only the tax amount is. Small helpers turn XML dates and
' dot-decimal amounts into the day/month/year and comma forms used here, and DimensionaGriglia
' builds the six-column grid that the Griglia mouse handlers depend on.
Partial Public Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form

    Public Sub ImportaDocumentiSemplificati()
        ' Any runtime error from here on jumps to Errore, which closes F_Documenti. A missing
        ' mandatory XML node (Nothing.Nodes) aborts the whole import rather than leaving a
        ' half-filled document.
        On Error GoTo Errore
        Me.Cursor = Cursors.WaitCursor
        Dim CodiceIvaDaInserire As String = ""
        Dim Aliquota As String = ""
        Dim Imposta As String = ""
        Dim ImportoIvato As Double
        Dim InserisciCodiceAnagraficaArticolo As Boolean

        If TrovaParametriDocumento(CodiceDocumento.Text, "CreaAutomaticamenteAnagraficaArticolo") = 1 Then
            InserisciCodiceAnagraficaArticolo = True
        Else
            InserisciCodiceAnagraficaArticolo = False
        End If

        ' Closing any open instance and reopening it means the import always starts from a freshly
        ' shown F_Documenti with the document type copied from Doc.
        If VerificaFormAperto("F_Documenti") = True Then
            ChiudiForm(F_Documenti)
        End If
        F_Documenti.Show()
        F_Documenti.Doc.Text = Doc.Text
        With F_Documenti
            'carica expander clienti
            .PartitaIva.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text
            .CaricaDatiAnagrafica("PartitaIva")
            'nel caso in cui non esista il cliente lo carica con la ragione sociale
            If .RagioneSociale.Text = "" Then
                'carica ragione sociale
                If TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes.Contains(TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Denominazione")) Then
                    .RagioneSociale.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Denominazione").Nodes(0).Text
                Else
                    .RagioneSociale.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Cognome").Nodes(0).Text & " " & TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Nome").Nodes(0).Text
                End If
                'carica indirizzo
                .Indirizzo.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Indirizzo").Nodes(0).Text
                .Cap.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("CAP").Nodes(0).Text
                .Comune.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Comune").Nodes(0).Text
                If TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes.Contains(TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Provincia")) Then
                    .Provincia.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Provincia").Nodes(0).Text
                End If
                .Stato.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("Sede").Nodes("Nazione").Nodes(0).Text
                'carica codice fiscale e partita iva
                .PartitaIva.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("IdFiscaleIVA").Nodes("IdCodice").Nodes(0).Text
                If TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes.Contains(TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("CodiceFiscale")) Then
                    .CodiceFiscale.Text = TreeView1.Nodes(0).Nodes("FatturaElettronicaHeader").Nodes("CedentePrestatore").Nodes("CodiceFiscale").Nodes(0).Text
                End If
            End If
            ' The form starts with net prices. The branch at the IvaInclusa check further down
            ' picks gross or net per row from whatever the checkbox holds at that point.
            If F_Documenti.IvaInclusa.Checked = True Then
                F_Documenti.IvaInclusa.Checked = False
            End If
            ' Find with True searches the whole tree, so a file carrying several bodies (a batch
            ' of invoices) yields one entry per invoice.
            Dim numNodiCollection = TreeView1.Nodes().Find("FatturaElettronicaBody", True)
            For i As Integer = 0 To numNodiCollection.Length - 1
                ' The VAT work variables are cleared once per body, before its lines are read.
                Aliquota = ""
                Imposta = ""
                CodiceIvaDaInserire = ""
                ' Only the body whose rebuilt label "type n° number del date" equals the text
                ' picked in FattureInXml is imported. Every other body is skipped, and if none
                ' matches, no rows are added.
                If FattureInXml.Text = TrovaTipoDocumentoXML(numNodiCollection(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes(0).Text) & " n° " & numNodiCollection(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Numero").Nodes(0).Text & " del " & numNodiCollection(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes(0).Text Then
                    .RiferimentoDocumento.Text = TrovaTipoDocumentoXML(numNodiCollection(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes(0).Text)
                    .NumeroDocumentoRiferimento.Text = numNodiCollection(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Numero").Nodes(0).Text
                    ' With the option ticked, the reference date is the receipt date typed by the
                    ' user, parsed by DateValue under the system culture. Otherwise it is the XML
                    ' date rearranged by ConvertiDataXMLInNormale.
                    If UtilizzaLaDataDiRicezione.Checked = True Then
                        'Converte la data digitata nella textbox nel formato data di windows
                        .DataDocumentoRiferimento.Text = DateValue(DataRicezione.Text)
                    Else
                        .DataDocumentoRiferimento.Text = ConvertiDataXMLInNormale(numNodiCollection(i).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("Data").Nodes(0).Text)
                    End If

                    ' The reference fields must be filled before this call, which is invoked
                    ' directly with placeholder sender and event arguments.
                    .InserisciRiferimento_Click("", AcceptButton)
                    .Righe.Focus() 'sposta il focus sulla griglia per non lasciarlo nella testata che potrebbe dare incongruenze nell'inserimento delle righe
                    Dim NumNodi = numNodiCollection(i).Nodes().Find("DatiBeniServizi", True)
                    For ii As Integer = 0 To NumNodi.Length - 1
                        ' RowCount - 2 addresses the row just added, which sits above the grid's
                        ' trailing new-row entry. For example, after adding to a grid holding one
                        ' data row plus the new-row entry, RowCount is 3 and the new row is index
                        ' 1.
                        .Righe.Rows.Add()
                        .Righe.Rows(.Righe.RowCount - 2).Cells(0).Value = ""

                        .Righe.Rows(.Righe.RowCount - 2).Cells(1).Value = PulisciStringaDaCaratteriSpeciali(NumNodi(ii).Nodes("Descrizione").Nodes(0).Text)

                        ' Simplified lines carry only a total amount, so quantity is fixed at 1
                        ' and the amount becomes the unit price.
                        .Righe.Rows(.Righe.RowCount - 2).Cells(3).Value = FormatNumber(1, g_DecimaliQtaIngresso)
                        ' The XML amount uses a dot decimal. For example, "122.00" becomes
                        ' "122,00" before the numeric conversion.
                        ImportoIvato = ConvertiInNumero(ConvertiImportoXMLInNormale(NumNodi(ii).Nodes("Importo").Nodes(0).Text))

                        ' A line states either a rate (Aliquota) or only the tax amount (Imposta).
                        ' Whichever is present is captured, converted to a number and held as a
                        ' string.
                        If NumNodi(ii).Nodes("DatiIVA").Nodes.Contains(NumNodi(ii).Nodes("DatiIVA").Nodes("Aliquota")) Then
                            Aliquota = ConvertiInNumero(ConvertiImportoXMLInNormale(NumNodi(ii).Nodes("DatiIVA").Nodes("Aliquota").Nodes(0).Text))
                        Else
                            'se viene rendicontato un importo sconosciuto dell'imposta allora bisogna poter calcolare il codice effettivo del documento
                            Imposta = ConvertiInNumero(ConvertiImportoXMLInNormale(NumNodi(ii).Nodes("DatiIVA").Nodes("Imposta").Nodes(0).Text))
                        End If

                        ' The reverse calculation from total and tax applies only when a positive
                        ' tax is known and no rate was read. Otherwise the code comes from the
                        ' literal XML rate text, such as "22.00".
                        If ConvertiInNumero(Imposta) > 0 And Aliquota = "" Then
                            'viene usata nei documenti semplificati
                            CodiceIvaDaInserire = TrovaCodiceIvaFESemplificata(ImportoIvato, Imposta)
                        Else
                            CodiceIvaDaInserire = TrovaCodiceIvaDaInserire(NumNodi(ii).Nodes("DatiIVA").Nodes("Aliquota").Nodes(0).Text)
                        End If
                        If .IvaInclusa.Checked = True Then
                            'deve inserire il prezzo iva inclusa
                            .Righe.Rows(.Righe.RowCount - 2).Cells(4).Value = FormatNumber(ImportoIvato, g_DecimaliPrezzoIngresso)
                        Else
                            'deve inserire imponibile
                            .Righe.Rows(.Righe.RowCount - 2).Cells(4).Value = FormatNumber(SottraiIva(ImportoIvato, TrovaValoreCodiceIva(CodiceIvaDaInserire)), g_DecimaliPrezzoIngresso)
                        End If
                        .Righe.Rows(.Righe.RowCount - 2).Cells(9).Value = CodiceIvaDaInserire
                        ' Column 10 holds the line total that TotaleRiga computes from the values
                        ' just written, so cells 3, 4 and 9 must be set before this.
                        .Righe.Rows(.Righe.RowCount - 2).Cells(10).Value = FormatNumber(.TotaleRiga(.Righe.RowCount - 2), g_DecimaliValuta)
                    Next
                    ' Document totals are recomputed once, after all lines of the body are in.
                    .CalcolaTotali()
                End If
            Next
        End With
        Me.Cursor = Cursors.Default
        ' This warning is shown on every completed run, including one where no body matched.
        MsgBox("Attenzione, il documento potrebbe riportare delle incongruenze e/o inesattezze, pertanto è consigliato di controllare la correttezza dello stesso prima di procedere con la registrazione!", MsgBoxStyle.Exclamation)
        F_Documenti.Righe.ClearSelection()
        ' Placing the current cell on column 0 of the last row leaves focus on the grid's empty
        ' entry row rather than on an imported line.
        F_Documenti.Righe.CurrentCell = F_Documenti.Righe(0, F_Documenti.Righe.RowCount - 1)
        On Error GoTo 0
        Exit Sub
' On failure the cursor is reset, the error text is shown, and F_Documenti is closed, discarding
' whatever was already loaded.
Errore:
        Me.Cursor = Cursors.Default
        MsgBox("Attenzione, si è verificato un errore durante la procedura di importazione, impossibile continuare!" & Chr(13) & Chr(10) & "Errore: " & Err.Description, MsgBoxStyle.Critical)
        ChiudiForm(F_Documenti)
        Exit Sub
    End Sub

    ''' <summary>
    ''' The caller passes Imposta as a string, which is converted to Double on the call. Each rate
    ''' test below compares SottraiIva's result with total minus tax using exact Double equality.
    ''' For example, total 122 with tax 22 matches the 22% test only if SottraiIva(122, 22) returns
    ''' exactly 100.
    ''' </summary>
    Public Function TrovaCodiceIvaFESemplificata(ByVal ImportoIvatoTMP As Double, ByVal ImpostaTMP As Double) As String
        'attenzione che gli argomenti di questa funzione sono in formato numerico con 2 decimali
        'questa funzione fa un controllo inverso, ovvero calcola il codice iva dall'importo ivato e dall'imposta considerando che l'aliquota più alta prevista è del 22%
        'in questo modo si può calcolare il codice corretto da inserire durante l'importazione delle fatture semplificate
        Dim CodiceIvaDaRestituire As String = ""
        Dim MiglioreAliquotaDaInserire As Double
        Dim AliquotaTMP As Double

        ' A tax equal to the whole amount yields "0". This value also stands whenever no rate test
        ' matches or the matched rate has no registered code.
        If ImportoIvatoTMP = ImpostaTMP Then
            CodiceIvaDaRestituire = "0"
        End If

        ' The four tests run in sequence and each overwrites AliquotaTMP. When more than one rate
        ' matches, the last matching test in the order 22, 10, 5, 4 decides. When none matches,
        ' AliquotaTMP keeps its default of 0 and no branch below fires.
        If SottraiIva(ImportoIvatoTMP, 22) = ImportoIvatoTMP - ImpostaTMP Then
            AliquotaTMP = 22
        End If
        If SottraiIva(ImportoIvatoTMP, 10) = ImportoIvatoTMP - ImpostaTMP Then
            AliquotaTMP = 10
        End If
        If SottraiIva(ImportoIvatoTMP, 5) = ImportoIvatoTMP - ImpostaTMP Then
            AliquotaTMP = 5
        End If
        If SottraiIva(ImportoIvatoTMP, 4) = ImportoIvatoTMP - ImpostaTMP Then
            AliquotaTMP = 4
        End If

        'vengono inserite le aliquote secondo una priorità basata su migliore aliquota probabilmente da inserire --> prima aliquota con maggiore frequenza è quella da posizionare al primo scalino di if
        'in scala poi via via le aliquote meno frequenti
        'in questo modo il calcolo per codici iva doppi (es: 22 e 4) se applicato sarà assegnato al codice iva doppio iniziale (es: 22)
        MiglioreAliquotaDaInserire = AliquotaTMP
        ' A code is returned only when EsistenzaCodiceIva confirms that the table defines it. A
        ' matched rate without a registered code leaves the earlier "" or "0".
        If MiglioreAliquotaDaInserire = 22 Then
            If EsistenzaCodiceIva("22") = True Then
                CodiceIvaDaRestituire = "22"
            End If
        ElseIf MiglioreAliquotaDaInserire = 10 Then
            If EsistenzaCodiceIva("10") = True Then
                CodiceIvaDaRestituire = "10"
            End If
        ElseIf MiglioreAliquotaDaInserire = 5 Then
            If EsistenzaCodiceIva("5") = True Then
                CodiceIvaDaRestituire = "5"
            End If
        ElseIf MiglioreAliquotaDaInserire = 4 Then
            If EsistenzaCodiceIva("4") = True Then
                CodiceIvaDaRestituire = "4"
            End If
        End If
        Return CodiceIvaDaRestituire
    End Function

    Public Function ConvertiDataXMLInNormale(ByVal DataTMP As String) As String
        ' Rearranges an XML date in YYYY-MM-DD layout by fixed character positions: 9-10 for the
        ' day, 6-7 for the month, 1-4 for the year. The result is DD/MM/YYYY. Input in another
        ' layout is cut at the same positions without any check.
        Return Mid(DataTMP, 9, 2) & "/" & Mid(DataTMP, 6, 2) & "/" & Mid(DataTMP, 1, 4)
    End Function

    Public Function ConvertiImportoXMLInNormale(ByVal Importo As String) As String
        ' Every dot becomes a comma. For example, "1.50" becomes "1,50", so a dot-decimal amount
        ' reads in the comma-decimal form.
        Return Replace(Importo, ".", ",")
    End Function

    Public Function EsistenzaNodo(ByVal NomeNodo As String) As Boolean
        ' The search covers every level of the loaded tree, so a node with the given key anywhere
        ' in any body counts.
        If TreeView1.Nodes.Find(NomeNodo, True).Length > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Maps the standard electronic-invoice payment-method codes MP01 to MP22 to Italian
    ''' descriptions. Any other code, including an empty one, returns "".
    ''' </summary>
    Public Function TrovaDescrizionePagamentoInXML(ByVal CodiceMP As String) As String
        Dim DescrizioneRestituita As String = ""
        Select Case CodiceMP
            Case "MP01"
                DescrizioneRestituita = "Contanti"
            Case "MP02"
                DescrizioneRestituita = "Assegno"
            Case "MP03"
                DescrizioneRestituita = "Assegno circolare"
            Case "MP04"
                DescrizioneRestituita = "Contanti presso Tesoreria"
            Case "MP05"
                DescrizioneRestituita = "Bonifico"
            Case "MP06"
                DescrizioneRestituita = "Vaglia cambiario"
            Case "MP07"
                DescrizioneRestituita = "Bollettino bancario"
            Case "MP08"
                DescrizioneRestituita = "Carta di pagamento"
            Case "MP09"
                DescrizioneRestituita = "RID"
            Case "MP10"
                DescrizioneRestituita = "RID utenze"
            Case "MP11"
                DescrizioneRestituita = "RID veloce"
            Case "MP12"
                DescrizioneRestituita = "RIBA"
            Case "MP13"
                DescrizioneRestituita = "MAV"
            Case "MP14"
                DescrizioneRestituita = "Quietanza erario"
            Case "MP15"
                DescrizioneRestituita = "Giroconto su conti di contabilità speciale"
            Case "MP16"
                DescrizioneRestituita = "Domiciliazione bancaria"
            Case "MP17"
                DescrizioneRestituita = "Domiciliazione postale"
            Case "MP18"
                DescrizioneRestituita = "Bollettino di c/c postale"
            Case "MP19"
                DescrizioneRestituita = "SEPA Direct Debit"
            Case "MP20"
                DescrizioneRestituita = "SEPA Direct Debit CORE"
            Case "MP21"
                DescrizioneRestituita = "SEPA Direct Debit B2B"
            Case "MP22"
                DescrizioneRestituita = "Trattenuta su somme già riscosse"
        End Select
        Return DescrizioneRestituita
    End Function

    Public Function TrovaCodiceIvaDaInserire(ByVal CodiceTMP As String) As String
        Dim CodiceIvaDaInserire As String = ""
        ' Matching is on exact text, so only "22.00", "10.00", "5.00"/"05.00", "4.00"/"04.00" and
        ' "0.00" are recognised. Forms such as "22" or "22.0" and any other rate return "", as
        ' does a rate whose code EsistenzaCodiceIva does not confirm.
        Select Case CodiceTMP
            Case "22.00"
                If EsistenzaCodiceIva("22") = True Then
                    CodiceIvaDaInserire = "22"
                End If
            Case "10.00"
                If EsistenzaCodiceIva("10") = True Then
                    CodiceIvaDaInserire = "10"
                End If
            Case "5.00", "05.00"
                If EsistenzaCodiceIva("5") = True Then
                    CodiceIvaDaInserire = "5"
                End If
            Case "4.00", "04.00"
                If EsistenzaCodiceIva("4") = True Then
                    CodiceIvaDaInserire = "4"
                End If
            Case "0.00"
                If EsistenzaCodiceIva("0") = True Then
                    CodiceIvaDaInserire = "0"
                End If
        End Select
        Return CodiceIvaDaInserire
    End Function

    ''' <summary>
    ''' Looks up the supplier's article code in TabellaFornitoriArticoli of
    ''' DataSetGenericoDiAppoggio. It returns the associated internal code of the first row Select
    ''' yields, or "" when nothing matches.
    ''' </summary>
    Public Function EsistenzaCodiceArticoloFornitore(ByVal CodiceTMP As String) As String
        EsistenzaCodiceArticoloFornitore = ""
        Dim TrovaArticolo() As DataRow
        TrovaArticolo = DataSetGenericoDiAppoggio.Tables("TabellaFornitoriArticoli").Select("CodiceArticoloFornitore = '" & ConvertiInStringa(CodiceTMP) & "'")
        If TrovaArticolo.Count > 0 Then
            For Each MyRow As DataRow In TrovaArticolo
                EsistenzaCodiceArticoloFornitore = MyRow("CodiceArticoloAssociato")
                Exit For
            Next
        End If
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim NumNodi As TreeNode()
        ' For each DettaglioLinee node that has a CodiceArticolo child, every CodiceArticolo
        ' beneath it is found recursively and its CodiceTipo text is shown in a message box, one
        ' box per code.
        NumNodi = TreeView1.Nodes.Find("DettaglioLinee", True)
        For i As Integer = 0 To NumNodi.Length - 1
            If NumNodi(i).Nodes.Contains(NumNodi(i).Nodes("CodiceArticolo")) Then
                Dim NumNodiDue As TreeNode()
                NumNodiDue = NumNodi(i).Nodes.Find("CodiceArticolo", True)
                For ii As Integer = 0 To NumNodiDue.Length - 1
                    MsgBox(NumNodiDue(ii).Nodes("CodiceTipo").Nodes(0).Text)
                Next
            End If
        Next
    End Sub

    Private Sub ApriChiudiDettagli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriChiudiDettagli.Click
        ' The button caption itself holds the expanded or collapsed state. Tall height 564 shows
        ' the error and file-preview boxes, and height 256 hides them.
        If ApriChiudiDettagli.Text = "Dettagli file ▼" Then
            Me.Height = 564
            ApriChiudiDettagli.Text = "Dettagli file ▲"
            GroupBoxErrori.Visible = True
            GroupBoxAnteprimaFile.Visible = True
        Else
            Me.Height = 256
            ApriChiudiDettagli.Text = "Dettagli file ▼"
            GroupBoxErrori.Visible = False
            GroupBoxAnteprimaFile.Visible = False
        End If
    End Sub

    Private Sub FattureInXml_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FattureInXml.GotFocus
        ' Restores the label colour, which other code may have changed to draw attention to the
        ' batch selection.
        LabelLottoDiFatture.ForeColor = Color.DimGray
    End Sub

    Private Sub FattureInXml_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FattureInXml.SelectedIndexChanged
        ' The two combos are kept aligned by position. Picking an invoice selects the entry at the
        ' same index in IndiceFattureInXml, and the handler below does the reverse.
        IndiceFattureInXml.Text = IndiceFattureInXml.Items(FattureInXml.SelectedIndex)
        LabelLottoDiFatture.ForeColor = Color.DimGray

        ' The article-code combo and the payment-method grid are refilled on each selection
        ' change.
        CaricaCodiciArticoloInCombo()
        CaricaModalitaDiPagamentoInGriglia()

        Dim numNodiCollection = TreeView1.Nodes().Find("FatturaElettronicaBody", True)
        ' The document type shown is read from the first body found in the tree, whichever invoice
        ' is selected.
        DocumentoDaImportare.Text = UCase(TrovaTipoDocumentoXML(numNodiCollection(0).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("TipoDocumento").Nodes(0).Text))
    End Sub

    Private Sub IndiceFattureInXml_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndiceFattureInXml.SelectedIndexChanged
        FattureInXml.Text = FattureInXml.Items(IndiceFattureInXml.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Hiding the grid and dropping its data source and columns before rebuilding avoids repaints
    ''' during the rebuild. Calling this again leaves the same six-column layout and one row.
    ''' </summary>
    Public Sub DimensionaGriglia()
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        Dim TipoRata As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        TipoRata.HeaderText = "Modalità"
        TipoRata.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        TipoRata.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        TipoRata.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim Iban As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Iban.HeaderText = "Iban"
        Iban.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Iban.Width = 200

        Dim Banca As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        Banca.HeaderText = "Istituto"
        Banca.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        Banca.Width = 150

        Dim DataScadenza As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        DataScadenza.HeaderText = "Scadenza"
        DataScadenza.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataScadenza.Width = 70

        Dim ImportoRata As DataGridViewTextBoxColumn = New DataGridViewTextBoxColumn
        ImportoRata.HeaderText = "Importo"
        ImportoRata.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Amounts use the application-wide currency format g_FormatoValuta, and the instalment
        ' mode and amount are shown in bold.
        ImportoRata.DefaultCellStyle.Format = g_FormatoValuta
        ImportoRata.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ImportoRata.Width = 80

        ' This checkbox column is inserted at index 5. Griglia_CellMouseMove relies on that index
        ' to show the hand cursor.
        Dim Cancella As DataGridViewCheckBoxColumn = New DataGridViewCheckBoxColumn
        Cancella.HeaderText = ""
        Cancella.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Cancella.Width = 30

        Griglia.Columns.Insert(0, TipoRata)
        Griglia.Columns.Insert(1, Iban)
        Griglia.Columns.Insert(2, Banca)
        Griglia.Columns.Insert(3, DataScadenza)
        Griglia.Columns.Insert(4, ImportoRata)
        Griglia.Columns.Insert(5, Cancella)

        ' Sorting is disabled on every column so rows keep the order in which they are added.
        For i As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Griglia.Visible = True
    End Sub

    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Griglia.MouseUp
        ' Selection is cleared on mouse-up and on every selection change, so the grid never shows
        ' highlighted cells.
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' Column 5 is the checkbox column built by DimensionaGriglia, so the hand cursor appears
        ' only over the clickable boxes. Griglia_CellMouseLeave restores the default cursor.
        If e.ColumnIndex = 5 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

End Class
