' Moves a document's lines between the form's in-memory table VRigaOFT and the MySQL table
' TabellaRighe, and derives the IVA summary grid and the document totals from those lines.
' VRigaOFT is indexed from 1, and ScrollBarRigheOFT.Maximum serves as the line count for every
' loop here, so loading sets that maximum before the grids and totals are rebuilt. Column 5 of
' each line holds quantity times price. When IvaInclusa is checked, that value is treated as gross
' and split through SottraiIva with the rate from TrovaValoreCodiceIva; otherwise the rate is
' added on top. The ImportoSpeseIncasso amount, with its CodiceIvaSpeseIncasso code, joins both
' the IVA grid and the totals, while the GrigliaOFT handlers give hover feedback and load the
' clicked line.
Imports VB = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
' GESTIONE FORM DOCUMENTI VERSO TERZI

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one INSERT per line, from 1 to ScrollBarRigheOFT.Maximum, into a single string and
    ''' sends them as one batch, so each line becomes a TabellaRighe row tied to the document by
    ''' Val(Indice.Text); it also recomputes the shared TotaleIvaACreditoDebito.
    ''' </summary>
    Public Sub SalvaRigheSuDBOFT()

        Dim Comando As New MySqlCommand

        ' Reset so the accumulated amount reflects only the lines saved in this call.
        TotaleIvaACreditoDebito = 0
        Dim vComandoSQL As String = ""
        Dim TotaleRiga As Double
        Dim TotaleIvaRiga As Double
        Dim TotaleIvatoRiga As Double
        ' With a Maximum of 0 the loop does nothing, vComandoSQL stays empty and no command is
        ' sent.
        For I As Integer = 1 To ScrollBarRigheOFT.Maximum

            ' The column list is repeated for every line, and the values below must follow exactly
            ' this order of 44 columns, so a new column needs a value at the matching position.
            vComandoSQL = vComandoSQL & "INSERT INTO TabellaRighe (" _
                    & "IndiceDocumento, CodiceDocumento, TipoDocumento, NumeroDocumento, SerieDocumento, DataDocumento, Codice, Descrizione, UM, Qta, PrezzoUnitario, " _
                    & "Sconto1, Sconto2, CodiceIva, ValoreIva, Totale, Ritenuta, Articolo, Scarica, Carica, Impegna, OrdinaPerCliente, OrdinaAFornitore, CodiceAnagrafica, TotaleIva, TotaleIvato, " _
                    & "CodiceAgente, Agente, PercentualeProvvigioneAgente, Cap, Comune, Provincia, ProvvigioneAgente, " _
                    & "Seriale, ModelloX, Imponibile, Iva, Ivato, Descrizione255, CodiceMagazzino, NumeroLotto, ScadenzaLotto, DescrizioneRTF, TotaleEvasi ) "

            vComandoSQL = vComandoSQL & "VALUES ("
            vComandoSQL = vComandoSQL & "" & Val(Indice.Text) & ", "
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(CodiceDocumento.Text) & "', "
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(TipoDocumento.Text) & "', "
            vComandoSQL = vComandoSQL & "" & Val(NumeroDocumento.Text) & ", "
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(SerieDocumento.Text) & "', "
            ' DateValue parses the text box by the current culture before ConvertiInDataPerDBMySQL
            ' formats it; an unparsable date throws before anything is written.
            vComandoSQL = vComandoSQL & "'" & ConvertiInDataPerDBMySQL(DateValue(DataDocumento.Text)) & "', "
            vComandoSQL = vComandoSQL & "'',"
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(VRigaOFT(I, 1)) & "',"
            vComandoSQL = vComandoSQL & "'',"
            ' Str always writes a period as the decimal separator, whatever the regional settings,
            ' so 12.5 becomes " 12.5" in the SQL text even where the locale uses a comma.
            vComandoSQL = vComandoSQL & "" & Str(ConvertiInNumero(VRigaOFT(I, 2))) & ","
            vComandoSQL = vComandoSQL & "" & Str(ConvertiInNumero(VRigaOFT(I, 3))) & ","
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(VRigaOFT(I, 4)) & "',"
            ' ValoreIva receives the rate looked up for the line's code at save time, written as a
            ' literal.
            vComandoSQL = vComandoSQL & "" & Str(TrovaValoreCodiceIva(VRigaOFT(I, 4))) & ","

            vComandoSQL = vComandoSQL & "" & Str(ConvertiInNumero(VRigaOFT(I, 5))) & ","
            ' Seven zero values fill Ritenuta through OrdinaAFornitore; lines saved here never set
            ' those columns.
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "0,"
            vComandoSQL = vComandoSQL & "0,"

            TotaleIvaRiga = 0
            TotaleIvatoRiga = 0
            TotaleRiga = 0

            ' Example: column 5 = 200 with a rate of 22 gives TotaleIvaRiga 44 and TotaleIvatoRiga
            ' 244; the rate is added on top here, and IvaInclusa is not consulted.
            TotaleRiga = ConvertiInNumero(VRigaOFT(I, 5))
            TotaleIvaRiga = ConvertiInNumero(VRigaOFT(I, 5)) / 100 * TrovaValoreCodiceIva(VRigaOFT(I, 4))
            TotaleIvatoRiga = ConvertiInNumero(VRigaOFT(I, 5)) / 100 * TrovaValoreCodiceIva(VRigaOFT(I, 4)) + ConvertiInNumero(VRigaOFT(I, 5))

            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(CodiceAnagrafica.Text) & "',"
            vComandoSQL = vComandoSQL & "" & Str(TotaleIvaRiga) & ","
            vComandoSQL = vComandoSQL & "" & Str(TotaleIvatoRiga) & ","

            ' Agent code and name are written only when agents exist, the Agenti box is checked
            ' and a code is entered; a zero percentage from TrovaPercentualeAgente is stored as
            ' NULL rather than 0.
            If g_EsistenzaAgenti = True And Agenti.Checked = True And CodiceAgente.Text <> "" Then

                vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(CodiceAgente.Text) & "',"
                vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(Agente.Text) & "',"
                If TrovaPercentualeAgente(CodiceAgente.Text) <> 0 Then
                    vComandoSQL = vComandoSQL & "" & Str(TrovaPercentualeAgente(CodiceAgente.Text)) & ", "
                Else
                    vComandoSQL = vComandoSQL & "NULL, "
                End If
            Else

                vComandoSQL = vComandoSQL & "'',"
                vComandoSQL = vComandoSQL & "'',"
                vComandoSQL = vComandoSQL & "NULL, "

            End If

            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(Cap.Text) & "',"
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(Comune.Text) & "',"
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(Provincia.Text) & "', "

            ' Commission = column 5 / 100 * agent percentage, so 200 at 5 gives 10; a zero result,
            ' or agents switched off, stores NULL.
            If g_EsistenzaAgenti = True And Agenti.Checked = True Then

                If ConvertiInNumero(ConvertiInNumero(VRigaOFT(I, 5)) / 100 * TrovaPercentualeAgente(CodiceAgente.Text)) <> 0 Then
                    vComandoSQL = vComandoSQL & "" & Str(ConvertiInNumero(ConvertiInNumero(VRigaOFT(I, 5)) / 100 * TrovaPercentualeAgente(CodiceAgente.Text))) & ", "
                Else

                    vComandoSQL = vComandoSQL & "NULL, "

                End If

            Else
                vComandoSQL = vComandoSQL & "NULL, "
            End If

            vComandoSQL = vComandoSQL & "'', "
            ' Boolean.GetHashCode returns 1 for True and 0 for False, so ModelloX is stored as 1
            ' or 0.
            vComandoSQL = vComandoSQL & "" & ModelloX.Checked.GetHashCode & ","
            ' Imponibile, Iva and Ivato repeat the line's Totale, TotaleIva and TotaleIvato
            ' values.
            vComandoSQL = vComandoSQL & "" & Str(TotaleRiga) & ","
            vComandoSQL = vComandoSQL & "" & Str(TotaleIvaRiga) & ","
            vComandoSQL = vComandoSQL & "" & Str(TotaleIvatoRiga) & ","
            ' Mid keeps at most the first 255 characters of the description for the Descrizione255
            ' column.
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(Mid(VRigaOFT(I, 1), 1, 255)) & "', "
            vComandoSQL = vComandoSQL & "'', "
            vComandoSQL = vComandoSQL & "'',"
            vComandoSQL = vComandoSQL & "NULL, "
            ' Column 6 holds the RTF text that CaricaRigheDaDBOFT loads back, so formatted
            ' descriptions survive a save and reload.
            vComandoSQL = vComandoSQL & "'" & ConvertiInStringa(VRigaOFT(I, 6)) & "',"
            vComandoSQL = vComandoSQL & "Null "
            vComandoSQL = vComandoSQL & ");"

            ' PercentualeDetrazione is a shared field overwritten for each line, so after the loop
            ' it holds the last line's value; the credit/debit amount adds the line's IVA times
            ' this percentage, e.g. 44 of IVA at 50 adds 22.
            PercentualeDetrazione = TrovaPercentualeDetrazioneCodiceIva(ConvertiInStringa(VRigaOFT(I, 4)))

            'CALCOLO L'IVA DA SCARICARE A CREDITO O DEBITO
            TotaleIvaACreditoDebito = TotaleIvaACreditoDebito + ((ConvertiInNumero(VRigaOFT(I, 5)) / 100 * TrovaValoreCodiceIva(VRigaOFT(I, 4))) / 100 * PercentualeDetrazione)

        Next

        ' All INSERT statements go through one ExecuteNonQuery on ConnessioneDB, which must
        ' already be open.
        If vComandoSQL <> "" Then
            Comando.CommandText = vComandoSQL
            Comando.Connection = ConnessioneDB
            Comando.ExecuteNonQuery()
            Comando.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Reads the lines of the document whose index is in Indice.Text back into VRigaOFT, ordered by
    ''' the row's Indice, then refreshes the line view, the IVA grid and the totals.
    ''' </summary>
    Public Sub CaricaRigheDaDBOFT()

        Dim Comando As New MySqlCommand

        PulisciVRigheOFT()

        g_Comando = "Select Descrizione, Qta, PrezzoUnitario, CodiceIva, Qta, DescrizioneRTF, Descrizione FROM TabellaRighe where IndiceDocumento = " & Val(Indice.Text) & " ORDER BY Indice "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Dim Lettore As MySqlDataReader = Comando.ExecuteReader
        Dim conta As Integer
        ' conta is the next 1-based slot to fill; after the loop it is one more than the number of
        ' rows read.
        conta = 1
        If Lettore.HasRows = True Then
            Do While Lettore.Read
                VRigaOFT(conta, 1) = Lettore.Item("Descrizione")
                VRigaOFT(conta, 2) = (Lettore.Item("Qta")).ToString
                VRigaOFT(conta, 3) = (Lettore.Item("PrezzoUnitario")).ToString
                VRigaOFT(conta, 4) = (Lettore.Item("CodiceIva")).ToString
                ' Column 5 is recomputed as Qta * PrezzoUnitario rather than read from the saved
                ' Totale, e.g. 3 and 10.5 give 31.5, turned to text in the current culture.
                VRigaOFT(conta, 5) = (Lettore.Item("Qta") * Lettore.Item("PrezzoUnitario")).ToString
                ' Lines saved without RTF text fall back to the plain description, so column 6 is
                ' never set to DBNull.
                If Not IsDBNull((Lettore.Item("DescrizioneRTF"))) Then
                    VRigaOFT(conta, 6) = Lettore.Item("DescrizioneRTF")
                Else
                    VRigaOFT(conta, 6) = Lettore.Item("Descrizione")
                End If

                conta = conta + 1

            Loop
        End If

        ' A MySqlConnection allows only one open reader at a time, so the reader is closed before
        ' anything else uses ConnessioneDB.
        Lettore.Close()

        ' With no rows, the scroll bar, grids and totals are left as they were.
        If conta = 1 Then

        Else
            ' Maximum must be set first, because CompilaGrigliaIvaOFT and the total calculations
            ' loop up to it as the line count.
            ScrollBarRigheOFT.Maximum = conta - 1
            CaricaRigaOFT(1)
            ScrollBarRigheOFT.Value = 1
            AggiornaGrigliaOFT()
            CompilaGrigliaIvaOFT()
            CalcolaTotaleOFT()
        End If

    End Sub

    ''' <summary>
    ''' Restores the white selection colour and the default cursor set by the move handler,
    ''' deselects column 1 in the row being left, and calls ColoraSezioniOFT to repaint.
    ''' </summary>
    Private Sub Griglia_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaOFT.CellMouseLeave

        GrigliaOFT.DefaultCellStyle.SelectionBackColor = Color.White

        Me.GrigliaOFT.Rows(e.RowIndex).Cells(1).Selected = False

        Cursor = Cursors.Default

        ColoraSezioniOFT()

    End Sub

    ''' <summary>
    ''' While the mouse is over a row, that row's column 1 cell is selected, shown in light grey and
    ''' given a hand cursor, signalling it can be clicked.
    ''' </summary>
    Private Sub GrigliaOFT_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaOFT.CellMouseMove

        GrigliaOFT.DefaultCellStyle.SelectionBackColor = Color.LightGray

        Me.GrigliaOFT.Rows(e.RowIndex).Cells(1).Selected = True

        Cursor = Cursors.Hand

    End Sub

    ''' <summary>
    ''' Maps the grid's 0-based current row to the 1-based line number and loads that line; Resume
    ''' Next passes over any failing statement, e.g. when no row is current.
    ''' </summary>
    Private Sub GrigliaOFT_Click(sender As Object, e As System.EventArgs) Handles GrigliaOFT.Click

        On Error Resume Next

        ScrollBarRigheOFT.Value = GrigliaOFT.CurrentRow.Index + 1
        CaricaRigaOFT(ScrollBarRigheOFT.Value)

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Enter is swallowed so the grid does not move to the next row, and every key is marked
    ''' handled so the grid's own key processing is skipped.
    ''' </summary>
    Private Sub GrigliaOFT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GrigliaOFT.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
        End If

        e.Handled = True

    End Sub

    ''' <summary>
    ''' Rebuilds GrigliaIvaDocumento from scratch with one row per distinct IVA code, holding code,
    ''' rate, taxable amount and IVA in columns 0 to 3.
    ''' </summary>
    Public Sub CompilaGrigliaIvaOFT()

        Dim StringaCodiceIva As String
        Dim ImponibileTotale As Double
        Dim SpeseInseritoIn As Boolean
        Dim PrezzoTotaleRiga As Double
        Dim SpeseIncasso As Double
        Dim ImponibileSpeseIncasso As Double
        Dim IvaSpeseIncasso As Double
        Dim IvaRiga As Double
        Dim TrovatoCodiceIva As Boolean

        GrigliaIvaDocumento.RowCount = 0

        TrovatoCodiceIva = False

        ' For each line whose code is not in the grid yet, a row is added and every line with that
        ' code is summed at once; lines with an empty code are left out.
        For I As Integer = 1 To ScrollBarRigheOFT.Maximum

            StringaCodiceIva = VRigaOFT(I, 4)

            If StringaCodiceIva <> "" Then

                For E = 0 To GrigliaIvaDocumento.RowCount - 1

                    If GrigliaIvaDocumento.Rows(E).Cells(0).Value = StringaCodiceIva Then
                        TrovatoCodiceIva = True
                        Exit For
                    End If

                Next

                If TrovatoCodiceIva = False Then

                    GrigliaIvaDocumento.Rows.Add(1)

                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = StringaCodiceIva
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(StringaCodiceIva)

                    ' Example without IvaInclusa: two lines coded with rate 22 and column 5 values
                    ' of 100 and 50 give a taxable amount of 150 and IVA of 33.
                    For H As Integer = 1 To ScrollBarRigheOFT.Maximum

                        If VRigaOFT(H, 4) = StringaCodiceIva Then

                            ' COMPILO L'IMPONIBILE

                            If IvaInclusa.Checked = False Then

                                'SOMMO L'IMPONIBILE LEGGENDOLO DALLA COLONNA QUANTITA' * PREZZO UNIARIO 

                                IvaRiga = IvaRiga + ConvertiInNumero(VRigaOFT(H, 5)) / 100 * TrovaValoreCodiceIva(VRigaOFT(H, 4))
                                ImponibileTotale = ImponibileTotale + ConvertiInNumero(VRigaOFT(H, 5))

                            Else

                                ' With IvaInclusa, column 5 is gross: it is rounded to
                                ' g_DecimaliValuta, SottraiIva returns the taxable part, and the
                                ' IVA is the rounded gross minus that part, so the two add up to
                                ' the rounded gross.
                                PrezzoTotaleRiga = SottraiIva(CDbl(FormatNumber(ConvertiInNumero(VRigaOFT(H, 5)), g_DecimaliValuta)), TrovaValoreCodiceIva(VRigaOFT(H, 4)))
                                ImponibileTotale = ImponibileTotale + PrezzoTotaleRiga
                                IvaRiga = IvaRiga + (CDbl(FormatNumber(ConvertiInNumero(VRigaOFT(H, 5)), g_DecimaliValuta)) - PrezzoTotaleRiga)

                            End If

                        End If

                    Next

                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = FormatNumber(ImponibileTotale, g_DecimaliValuta)
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = FormatNumber(IvaRiga, g_DecimaliValuta)

                    ' IvaRiga and ImponibileTotale are shared by all codes, so they are zeroed
                    ' before the next code's sums.
                    IvaRiga = 0
                    ImponibileTotale = 0

                End If

            End If

            ' Reset after each line so a code found for one line does not carry over to the next.
            TrovatoCodiceIva = False

        Next

        SpeseInseritoIn = False

        ' The amount is used only when it is non-zero and has its own code; it merges into a grid
        ' row with the same code or gets a new row.
        If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 And CodiceIvaSpeseIncasso.Text <> "" Then

            ' ACCORPA L'IMPORTO DELLE SPESE INCASSO NELLA GRIGLIA IVA SE SOMMABILI ALLL'IVA PRESENTE IN GRIGLIA
            ' NEL CASO DEI DOCUMENTI A PREZZO BASE DI PRIMA NOTA AD ESEMPIO

            If IvaInclusa.Checked = False Then

                ' Here the amount is net, with IVA = amount / 100 * rate, so 10 at a rate of 22
                ' adds 10 to the taxable column and 2.2 to the IVA column.
                For I = 0 To GrigliaIvaDocumento.RowCount - 1

                    If GrigliaIvaDocumento.Rows(I).Cells(0).Value = CodiceIvaSpeseIncasso.Text Then

                        SpeseInseritoIn = True

                        'SOMMO LO IMPONIBILE ..........
                        GrigliaIvaDocumento.Rows(I).Cells(2).Value = FormatNumber(CDbl(GrigliaIvaDocumento.Rows(I).Cells(2).Value) + ConvertiInNumero(ImportoSpeseIncasso.Text), g_DecimaliValuta)
                        'SOMMO IL TOTALEIVA .....
                        GrigliaIvaDocumento.Rows(I).Cells(3).Value = FormatNumber(ConvertiInNumero(ImportoSpeseIncasso.Text) / 100 * TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text) + CDbl(GrigliaIvaDocumento.Rows(I).Cells(3).Value), g_DecimaliValuta)

                    End If

                Next

                If SpeseInseritoIn = False Then

                    GrigliaIvaDocumento.Rows.Add(1)

                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = CodiceIvaSpeseIncasso.Text
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text)
                    'AGGIUNGO LA RIGA NELLA GRIGLIA IVA 
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = ConvertiInNumero(ImportoSpeseIncasso.Text)

                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = ConvertiInNumero(ImportoSpeseIncasso.Text) / 100 * TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text)

                End If

            Else

                ' OPERO UN CONTROLLO SE LE SPESE DI INCASSO SONO SOMMABILI COME IMPONIBILE E IVA AL DOCUMENTO, SE HANNO LO STESSO CODICE IVA

                SpeseIncasso = ConvertiInNumero(ImportoSpeseIncasso.Text)

                ' With IvaInclusa the amount is gross and is split like the lines, taking the
                ' taxable part from SottraiIva and the IVA as the remainder.
                ImponibileSpeseIncasso = SottraiIva(SpeseIncasso, TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text))
                IvaSpeseIncasso = SpeseIncasso - ImponibileSpeseIncasso

                For I = 0 To GrigliaIvaDocumento.RowCount - 1

                    If GrigliaIvaDocumento.Rows(I).Cells(0).Value = CodiceIvaSpeseIncasso.Text Then

                        SpeseInseritoIn = True 'IMPONDO LA VARIABILE A TRUE NON ESEGUE LA PARTE DI AGGIUNTA RIGA NELLA GRIGLIA
                        'SOMMO LO IMPONIBILE ..........
                        GrigliaIvaDocumento.Rows(I).Cells(2).Value = FormatNumber(ImponibileSpeseIncasso + CDbl(GrigliaIvaDocumento.Rows(I).Cells(2).Value), g_DecimaliValuta)
                        'SOMMO LA COLONNA TOTALEIVA ALL'IVA PER EVITARE DISCORDANZE NEL CASO IN CUI NEL TOTALE DOCUMENTO L'IVA CORRISPONDA
                        'A ZERO PER PROBLEMI DI CERTIFICAZIONE .......... 
                        GrigliaIvaDocumento.Rows(I).Cells(3).Value = FormatNumber(IvaSpeseIncasso + CDbl(GrigliaIvaDocumento.Rows(I).Cells(3).Value), g_DecimaliValuta)

                    End If

                Next

                If SpeseInseritoIn = False Then


                    GrigliaIvaDocumento.Rows.Add(1)

                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(0).Value = CodiceIvaSpeseIncasso.Text
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(1).Value = TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text)
                    'AGGIUNGO LA RIGA NELLA GRIGLIA IVA 

                    'SI USA IMPONIBILE SPESE E IVA SPESE CONTROLLATE E FORMATTATE IN PRECEDENZA
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(2).Value = ImponibileSpeseIncasso
                    GrigliaIvaDocumento.Rows(GrigliaIvaDocumento.RowCount - 1).Cells(3).Value = IvaSpeseIncasso

                End If
            End If
        End If

        ' Rows end up in ascending order of rate, not of code or insertion.
        GrigliaIvaDocumento.Sort(GrigliaIvaDocumento.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
        GrigliaIvaDocumento.ClearSelection()

    End Sub

    ''' <summary>
    ''' Totals the taxable amount from the lines rather than from the IVA grid, using the same split
    ''' as CompilaGrigliaIvaOFT.
    ''' </summary>
    Public Function CalcolaTotaleImponibileOFT() As Double

        Dim Imponibile As Double
        Dim SpeseIncasso As Double

        Imponibile = 0

        SpeseIncasso = ConvertiInNumero(ImportoSpeseIncasso.Text)

        If IvaInclusa.Checked = False Then

            ' Without IvaInclusa, column 5 is already taxable and the ImportoSpeseIncasso amount
            ' is added as it is.
            For I = 1 To ScrollBarRigheOFT.Maximum

                Imponibile = Imponibile + ConvertiInNumero(VRigaOFT(I, 5))

            Next

            If SpeseIncasso <> 0 Then
                Imponibile = Imponibile + SpeseIncasso
            End If

        Else

            ' With IvaInclusa, each rounded gross line and the rounded ImportoSpeseIncasso amount
            ' are reduced through SottraiIva at their own code's rate.
            For I = 1 To ScrollBarRigheOFT.Maximum

                Imponibile = Imponibile + SottraiIva(CDbl(FormatNumber(ConvertiInNumero(VRigaOFT(I, 5)), g_DecimaliValuta)), TrovaValoreCodiceIva(VRigaOFT(I, 4)))

            Next

            If SpeseIncasso <> 0 Then

                Imponibile = Imponibile + SottraiIva(CDbl(FormatNumber(SpeseIncasso, g_DecimaliValuta)), TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text))

            End If

        End If

        Return Imponibile

    End Function

    ''' <summary>
    ''' Totals the IVA from the lines rather than from the IVA grid, then adds the IVA on the
    ''' ImportoSpeseIncasso amount.
    ''' </summary>
    Public Function CalcolaTotaleIvaOFT() As Double

        Dim Iva As Double
        Dim PrezzoBaseRiga As Double
        Dim ImponibileBaseRiga As Double
        Dim IvaBaseRiga As Double
        Dim PrezzoTotaleRiga As Double
        Dim ImponibileBaseSpeseIncasso As Double
        Dim IvaBaseSpeseIncasso As Double
        'TOTALE IVA A PARTIRE DALLE RIGHE ANZICHE' DALLA GRIGLIA IVA
        Iva = 0
        PrezzoBaseRiga = 0
        ImponibileBaseRiga = 0
        IvaBaseRiga = 0
        If IvaInclusa.Checked = False Then

            For I = 1 To ScrollBarRigheOFT.Maximum

                ' Without IvaInclusa the base is column 2 times column 3, not column 5, so
                ' quantity 3 at a price of 10 with a rate of 22 adds 6.6.
                PrezzoBaseRiga = ConvertiInNumero(VRigaOFT(I, 2)) * ConvertiInNumero(VRigaOFT(I, 3))
                'ALTRO METODO QUELLO DI USARE LA PRIMA COLONNA QUANTITA E PREZZO             
                Iva = Iva + ((PrezzoBaseRiga) / 100) * TrovaValoreCodiceIva(VRigaOFT(I, 4))

            Next

        Else

            'ALTRO METODO QUELLO DI USARE LA PRIMA COLONNA QUANTITA E PREZZO 
            For I = 1 To ScrollBarRigheOFT.Maximum

                ' With IvaInclusa, each line's IVA is the rounded quantity times price minus the
                ' taxable part that SottraiIva derives from rounded column 5.
                PrezzoBaseRiga = CDbl(FormatNumber(ConvertiInNumero(VRigaOFT(I, 2)) * ConvertiInNumero(VRigaOFT(I, 3)), g_DecimaliValuta))

                PrezzoTotaleRiga = SottraiIva(CDbl(FormatNumber(ConvertiInNumero(VRigaOFT(I, 5)), g_DecimaliValuta)), TrovaValoreCodiceIva(VRigaOFT(I, 4)))
                Iva = Iva + PrezzoBaseRiga - PrezzoTotaleRiga
            Next

        End If

        'AGGIUNGE L'IVA DELLE EVENTUALI SPESE DI INCASSO
        If ConvertiInNumero(ImportoSpeseIncasso.Text) <> 0 Then
            ' The IVA on ImportoSpeseIncasso follows the same rule: added on top when prices
            ' exclude IVA, e.g. 10 at 22 adds 2.2, and taken as gross minus taxable when they
            ' include it.
            If IvaInclusa.Checked = False Then
                Iva = Iva + ConvertiInNumero(ImportoSpeseIncasso.Text) / 100 * TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text)
            Else
                'CONTROLLA LO SCORPARAMENTO DELL'IVA IN CASO DI PREZZO INCLUSO DELLA COLONNA IMPORTO INCASSO
                PrezzoBaseRiga = CDbl(FormatNumber(ConvertiInNumero(ImportoSpeseIncasso.Text), g_DecimaliValuta))
                ImponibileBaseSpeseIncasso = SottraiIva(CDbl(FormatNumber(ConvertiInNumero(ImportoSpeseIncasso.Text), g_DecimaliValuta)), TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text))
                ' IMPOSTO L'IVA DELLE SPESE DI INCASSO COME DIFFERENZA TRA COLONNA IMPORTO SPESE COMPLESSIVO DI IVA MENO IL SUO IMPONIBILE SCORPORATO
                IvaBaseSpeseIncasso = PrezzoBaseRiga - ImponibileBaseSpeseIncasso
                Iva = Iva + IvaBaseSpeseIncasso
            End If
        End If

        Return Iva

    End Function

End Class
