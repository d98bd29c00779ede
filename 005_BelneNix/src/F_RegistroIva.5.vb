' Fills the VAT register grid (Griglia) with cash-sale ("Corrispettivo") rows and copies the grid
' into a print table for the report menus. InserisciCorrispettivi lists registered documents from
' TabellaLiquidazioneIva, once for immediate and once for deferred VAT.
' InserisciCorrispettiviPagati lists payments of deferred-VAT installments in the chosen period
' and adds the VAT share each payment settles. Both add to the shared totals TotaleADebitoTMP and
' TotaleCorrispettiviTMP, plus g_IvaVenditeRegistrate or g_IvaVenditePagate. Every query is built
' in the shared g_Comando string, and ConnessioneDB must already be open because ExecuteReader
' needs an open connection.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Partial Public Class F_RegistroIva
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds a heading row and one row per registered cash-sale document. Tipo "Immediata" selects
    ''' immediate VAT, and any other value selects deferred VAT. Nothing is added when the query
    ''' returns no rows.
    ''' </summary>
    Public Sub InserisciCorrispettivi(ByVal Tipo As String)

        Dim ComandoMySql As New MySqlCommand
        Dim DataPagamento As String
        Dim IndiceDocumento As String
        Dim TipoDocumento As String
        Dim NumeroDocumento As String
        Dim CodiceCliente As String
        Dim NomeCliente As String
        Dim TotaleDocumento As String
        Dim BaseImponibile As String
        Dim DescrizioneCondizionePagamento As String
        Dim ImportoPagamento As String
        Dim IVAScadenzaCredito As String
        Dim IVAScadenzaDebito As String
        Dim DataScadenza As String
        Dim DescrizioneScadenza As String
        Dim NumeroScadenzaTotale As String
        Dim NumeroScadenzaIntegrale As String
        Dim NumeroScadenza As String
        Dim Stringa As String
        Dim DataDocumento As String
        Dim SerieDocumento As String
        Dim MyDataReader As MySqlDataReader

        If Tipo = "Immediata" Then

            ' QueryGenerale appends the period filter, and the ORDER BY below is added after it,
            ' so that filter must not end the statement.
            g_Comando = "Select * FROM TabellaLiquidazioneIva where IvaADebito IS NOT NULL and Tipo = 'Corrispettivo' and EsigibilitaIva = 'Immediata' and TipoMovimento = 'Documento' " & QueryGenerale()

        Else

            g_Comando = "Select * FROM TabellaLiquidazioneIva where IvaADebito IS NOT NULL and Tipo = 'Corrispettivo' and EsigibilitaIva = 'Differita' and TipoMovimento = 'Documento' " & QueryGenerale()

        End If

        If OrdinamentoDecrescente.Checked = True Then
            g_Comando = g_Comando & " ORDER BY DataLiquidazioneIva DESC, Numero DESC "
        Else
            g_Comando = g_Comando & " ORDER BY DataLiquidazioneIva, Numero "
        End If

        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB
        ' The reader holds ConnessioneDB until the Close below, and MySQL allows only one open
        ' reader per connection, so the loop issues no other query on it.
        MyDataReader = ComandoMySql.ExecuteReader

        If MyDataReader.HasRows = True Then

            ' Set only when rows exist and never reset here, so the caller must clear it before a
            ' new fill.
            EsistenzaCorrispettivi = True

            ' The heading row is 30 pixels high, and PreparaStampa relies on that height to print
            ' the row in bold.
            Griglia.Rows.Add(1)
            If Tipo = "Immediata" Then
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Corrispettivi con iva ad esigibilità immediata »"
                Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
            Else
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Corrispettivi con iva ad esigibilità differita »"
                Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
            End If
            Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold Or FontStyle.Italic)
            Griglia.Rows(Griglia.RowCount - 1).Height = 30
            Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image

            Do Until MyDataReader.Read = False

                IndiceDocumento = MyDataReader.Item("IndiceDocumento")

                TipoDocumento = MyDataReader.Item("Documento")
                NumeroDocumento = MyDataReader.Item("Numero")
                SerieDocumento = MyDataReader.Item("Serie")
                DataDocumento = MyDataReader.Item("Data")
                NomeCliente = MyDataReader.Item("Cliente")

                ' A SplitPayment value of 1 adds a quoted "Split Payment" tag between the document
                ' date and the customer name.
                If MyDataReader.Item("SplitPayment") = 1 Then
                    Stringa = TipoDocumento & " n° " & NumeroDocumento & " " & SerieDocumento & " del " & DataDocumento & " (" & Chr(34) & "Split Payment" & Chr(34) & ")  -  " & NomeCliente
                Else
                    Stringa = TipoDocumento & " n° " & NumeroDocumento & " " & SerieDocumento & " del " & DataDocumento & "  -  " & NomeCliente
                End If
                TotaleDocumento = FormatNumber(MyDataReader.Item("Totale"), g_DecimaliValuta)
                IVAScadenzaDebito = FormatNumber(MyDataReader.Item("Iva"), g_DecimaliValuta)

                ' Cash sales have no taxable base, payment condition or payment amount, so columns
                ' 5, 6 and 8 stay empty. Column 7 shows the IvaADebito value.
                BaseImponibile = ""
                DescrizioneCondizionePagamento = ""
                IVAScadenzaCredito = FormatNumber(MyDataReader.Item("IvaADebito"), g_DecimaliValuta)
                ImportoPagamento = ""

                ' Immediate VAT counts toward the period totals now. Deferred VAT only goes into
                ' g_IvaVenditeRegistrate, and its paid share reaches TotaleADebitoTMP through
                ' InserisciCorrispettiviPagati.
                If Tipo = "Immediata" Then

                    TotaleADebitoTMP = TotaleADebitoTMP + MyDataReader.Item("IvaADebito")
                    TotaleCorrispettiviTMP = TotaleCorrispettiviTMP + MyDataReader.Item("IvaADebito")

                Else

                    g_IvaVenditeRegistrate = g_IvaVenditeRegistrate + MyDataReader.Item("IvaADebito")

                End If

                Griglia.Rows.Add(1)
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = IndiceDocumento
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = Stringa
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = TotaleDocumento
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = IVAScadenzaDebito

                If Tipo = "Immediata" Then

                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = BaseImponibile
                    Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = DescrizioneCondizionePagamento
                    Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = IVAScadenzaCredito

                    ' A zero VAT amount is shown in light gray.
                    If ConvertiInNumeroPerDB(IVAScadenzaCredito) = 0 Then
                        Griglia.Item(7, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    End If

                    Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = ImportoPagamento

                    If ConvertiInNumeroPerDB(ImportoPagamento) = 0 Then
                        Griglia.Item(8, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    End If

                Else

                    ' Deferred rows show their VAT in column 7 in bold light gray, so it reads as
                    ' registered but not yet due. PreparaStampa still prints these rows whenever
                    ' column 7 is nonzero.
                    Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = IVAScadenzaCredito
                    Griglia.Item(7, Griglia.RowCount - 1).Style.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
                    Griglia.Item(7, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray

                End If

                ' Column 9 marks the register type of each row.
                Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = "Corrispettivo"


            Loop

        End If

        ' Closing frees ConnessioneDB for later queries, and the Close also runs when no rows were
        ' found.
        MyDataReader.Close()

    End Sub

    ''' <summary>
    ''' Lists each payment received in the selected year and month or quarter for deferred-VAT
    ''' cash-sale installments. Each row adds the part of the document's VAT that the payment
    ''' settles. The heading row is added only once, just before the first payment, so no heading
    ''' appears when no payments match.
    ''' </summary>
    Public Sub InserisciCorrispettiviPagati()

        Dim ComandoMySql As New MySqlCommand
        Dim ImportoPagamento As Double
        Dim PrimaIntestazione As Boolean = False

        Dim BaseImponibile As Double
        Dim DescrizioneIva As String
        Dim ImportoIvaRiferimento As Double
        Dim DescrizionePagamento As String
        Dim RiferimentoDocumento As String
        Dim PercentualeImportoPagamento As Double

        ' Joins installments to their payments and to the owning document. Only credit
        ' installments (Avere not null) are kept, with payments in the year from Anno. Val gives 0
        ' for non-numeric text, and then no year matches.
        g_Comando = "Select * FROM (TabellaScadenze INNER JOIN TabellaPagamentiScadenza ON TabellaPagamentiScadenza.IndiceAssociatoScadenza = TabellaScadenze.Indice) " & _
                    " INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaScadenze.IndiceDocumentoAssociato  " &
                    "where TabellaScadenze.EsigibilitaIva = 'Differita' and TabellaScadenze.RegistroIva = 'Corrispettivo'" & " and TabellaScadenze.Avere IS NOT NULL and Year(TabellaPagamentiScadenza.DataPagamento) = " & Val(Anno.Text) & " "

        ' Monthly mode filters by one month and quarterly mode by a three-month range. With
        ' neither mode, or a quarter text matching none of the four cases, the whole year is used.
        If Mensile.Checked = True Then
            g_Comando = g_Comando & " and month(TabellaPagamentiScadenza.DataPagamento) = " & ConvertiMeseInNumero(Mese.Text) & " "
        End If
        If Trimestrale.Checked = True Then

            If Trimestre.Text = "1° Trimestre" Then
                g_Comando = g_Comando & " and month(TabellaPagamentiScadenza.DataPagamento) >= 1 and month(TabellaPagamentiScadenza.DataPagamento) <= 3 "
            End If
            If Trimestre.Text = "2° Trimestre" Then
                g_Comando = g_Comando & " and month(TabellaPagamentiScadenza.DataPagamento) >= 4 and month(TabellaPagamentiScadenza.DataPagamento) <= 6 "
            End If
            If Trimestre.Text = "3° Trimestre" Then
                g_Comando = g_Comando & " and month(TabellaPagamentiScadenza.DataPagamento) >= 7 and month(TabellaPagamentiScadenza.DataPagamento) <= 9 "
            End If
            If Trimestre.Text = "4° Trimestre" Then
                g_Comando = g_Comando & " and month(TabellaPagamentiScadenza.DataPagamento) >= 10 and month(TabellaPagamentiScadenza.DataPagamento) <= 12 "
            End If

        End If

        If OrdinamentoDecrescente.Checked = True Then
            g_Comando = g_Comando & " ORDER BY TabellaPagamentiScadenza.DataPagamento DESC "
        Else
            g_Comando = g_Comando & " ORDER BY TabellaPagamentiScadenza.DataPagamento "
        End If

        ComandoMySql.CommandText = g_Comando
        ' The payments are read on a connection of their own, closed with the reader: the loop reads
        ' the document's VAT and total on ConnessioneDB meanwhile.
        ComandoMySql.Connection = New MySqlConnection(g_StringaConnessioneDB)
        ComandoMySql.Connection.Open()
        Dim MyDataReader As MySqlDataReader
        MyDataReader = ComandoMySql.ExecuteReader(CommandBehavior.CloseConnection)

        If MyDataReader.HasRows = True Then

            Do Until MyDataReader.Read = False

                ' These are declared as String, so the Double VAT value is converted to text here
                ' and converted back to a number in the arithmetic below.
                Dim TotaleScadenza As String = 0
                Dim ImportoIvaADebito As String = 0

                TotaleScadenza = MyDataReader.Item("Avere")
                ' The function returns 0 when the document has no liquidation row or its
                ' IvaADebito is null, and that makes the share below 0.
                ImportoIvaADebito = TrovaIvaADebitoCreditoDaIndiceDocumento(MyDataReader.Item("IndiceDocumentoAssociato"), "IvaADebito")

                ' TotaleIva comes from the joined TabellaDocumenti row and is shown only for
                ' reference in column 4.
                Dim ImportoIvaCliente As Double = MyDataReader.Item("TotaleIva")

                If PrimaIntestazione = False Then

                    Griglia.Rows.Add(1)
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Pagamenti corrispettivi con iva ad esigibilità differita »"
                    Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
                    Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold Or FontStyle.Italic)
                    Griglia.Rows(Griglia.RowCount - 1).Height = 30
                    Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image
                    PrimaIntestazione = True

                End If

                ' The share of the document paid, computed as payment ÷ document total × 100.
                ' Example: a payment of 610 on a total of 1220 gives 50.
                PercentualeImportoPagamento = MyDataReader.Item("ImportoPagamento") / ConvertiInNumero(TrovaDatiDocumentoDaIndice(MyDataReader.Item("IndiceDocumentoAssociato"), "TotaleONetto")) * 100

                ' The VAT settled by this payment. Example: VAT 220 and 50 % give (220 / 100) × 50
                ' = 110.00. FormatNumber rounds to 2 decimals before the value is stored back into
                ' the Double.
                BaseImponibile = FormatNumber((ImportoIvaADebito / 100) * (PercentualeImportoPagamento), 2)

                RiferimentoDocumento = MyDataReader.Item("Riferimento")

                Griglia.Rows.Add(1)
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""

                ' Descrizione255 is added after the reference only when it is neither null nor
                ' empty. The other two branches build the same text without it.
                If IsDBNull(MyDataReader.Item("Descrizione255")) = False Then

                    If MyDataReader.Item("Descrizione255") = "" Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = RiferimentoDocumento & " (" & MyDataReader.Item("DataPagamento") & " - " & MyDataReader.Item("DescrizionePagamento") & ") - " & MyDataReader.Item("Anagrafica")
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = RiferimentoDocumento & " - " & MyDataReader.Item("Descrizione255") & " (" & MyDataReader.Item("DataPagamento") & " - " & MyDataReader.Item("DescrizionePagamento") & ") - " & MyDataReader.Item("Anagrafica")
                    End If

                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = RiferimentoDocumento & " (" & MyDataReader.Item("DataPagamento") & " - " & MyDataReader.Item("DescrizionePagamento") & ") - " & MyDataReader.Item("Anagrafica")
                End If

                ' Column 3 holds the installment amount, column 4 the document VAT, columns 5 and
                ' 7 the settled VAT, and column 6 the percentage paid. Column 8 is blank, so
                ' PreparaStampa prints the row when column 7 is nonzero.
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(TotaleScadenza, 2)
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(ImportoIvaCliente, 2)
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = BaseImponibile
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = FormatNumber(PercentualeImportoPagamento, 2) & " %"
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = BaseImponibile
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = "Corrispettivo"

                ' The settled VAT joins the same period totals as immediate VAT, and it is also
                ' kept apart in g_IvaVenditePagate.
                TotaleADebitoTMP = TotaleADebitoTMP + BaseImponibile
                TotaleCorrispettiviTMP = TotaleCorrispettiviTMP + BaseImponibile
                g_IvaVenditePagate = g_IvaVenditePagate + BaseImponibile

            Loop

        End If

        ' Thanks to CommandBehavior.CloseConnection, closing the reader also closes the private
        ' connection opened for it.
        MyDataReader.Close()

    End Sub

    ''' <summary>
    ''' Returns the IvaACredito column when Tipo is "IvaACredito" and IvaADebito for any other
    ''' value. Only the first matching row is read. It uses ConnessioneDB, so no other reader may be
    ''' open on that connection when it is called.
    ''' </summary>
    Function TrovaIvaADebitoCreditoDaIndiceDocumento(ByVal IndiceDocumentoTMP As Long, ByVal Tipo As String) As Double

        Dim ComandoMySql As New MySqlCommand

        g_Comando = "Select * FROM TabellaLiquidazioneIva where IndiceDocumento = " & IndiceDocumentoTMP
        ComandoMySql.CommandText = g_Comando
        ComandoMySql.Connection = ConnessioneDB

        Dim MyDataReader As MySqlDataReader
        MyDataReader = ComandoMySql.ExecuteReader

        ' 0 is the result when no row exists or the chosen column is null.
        TrovaIvaADebitoCreditoDaIndiceDocumento = 0

        If MyDataReader.HasRows = True Then

            MyDataReader.Read()

            If Tipo = "IvaACredito" Then


                If IsDBNull(MyDataReader.Item("IvaACredito")) = False Then

                    TrovaIvaADebitoCreditoDaIndiceDocumento = MyDataReader.Item("IvaACredito")


                End If

            Else

                If IsDBNull(MyDataReader.Item("IvaADebito")) = False Then

                    TrovaIvaADebitoCreditoDaIndiceDocumento = MyDataReader.Item("IvaADebito")

                End If


            End If

        End If

        MyDataReader.Close()

    End Function

    ''' <summary>
    ''' Opens the OleDb connection that PreparaStampa writes through, then shows the VAT settlement
    ''' preview. Show does not wait for the preview to close, so the connection is closed while the
    ''' preview is open, after TabellaStampa has been filled.
    ''' </summary>
    Private Sub LiquidazioneIvaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LiquidazioneIvaToolStripMenuItem.Click

        ConnessioneDBL.Open()

        g_ReportStampa = "StampaLiquidazioneIva"
        g_QuerySelezioneReport = ""
        PreparaStampa()
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

        ConnessioneDBL.Close()

    End Sub

    ''' <summary>
    ''' Follows the same pattern for the sales register. g_QuerySelezioneReport and the argument to
    ''' PreparaStampaRegistroVenditeAcquisti pick the document kind.
    ''' </summary>
    Private Sub RegistroIvaVenditeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroIvaVenditeToolStripMenuItem.Click

        ConnessioneDBL.Open()

        g_ReportStampa = "StampaRegistroIva"
        g_QuerySelezioneReport = "VENDITE"
        PreparaStampaRegistroVenditeAcquisti("Vendita")
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

        ConnessioneDBL.Close()

    End Sub

    ''' <summary>
    ''' Follows the same pattern for the purchase register.
    ''' </summary>
    Private Sub RegistroIvaAcquistiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroIvaAcquistiToolStripMenuItem.Click

        ConnessioneDBL.Open()

        g_ReportStampa = "StampaRegistroIva"
        g_QuerySelezioneReport = "ACQUISTI"
        PreparaStampaRegistroVenditeAcquisti("Acquisto")
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

        ConnessioneDBL.Close()

    End Sub

    ''' <summary>
    ''' Follows the same pattern for the cash-sale register.
    ''' </summary>
    Private Sub RegistroIvaCorrispettiviToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegistroIvaCorrispettiviToolStripMenuItem.Click

        ConnessioneDBL.Open()

        g_ReportStampa = "StampaRegistroIva"
        g_QuerySelezioneReport = "CORRISPETTIVI"
        PreparaStampaRegistroVenditeAcquisti("Corrispettivo")
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default

        ConnessioneDBL.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds TabellaStampa from the grid currently on screen. It writes each row's description
    ''' and columns 7 and 8, plus a bold flag for 30-pixel heading rows. ConnessioneDBL must be
    ''' open, as the menu handlers ensure.
    ''' </summary>
    Sub PreparaStampa()

        Dim ComandoAccess As New OleDbCommand
        g_Comando = "DELETE from TabellaStampa "
        ComandoAccess.CommandText = g_Comando
        ComandoAccess.Connection = ConnessioneDBL
        ' Old rows are removed first, so the report shows only the current grid.
        ComandoAccess.ExecuteNonQuery()
        ComandoAccess.Dispose()

        Dim Intestazione As String = ""

        For CiclaRighe = 0 To Griglia.RowCount - 1 Step 1

            ' Only rows with a nonzero value in column 7 or 8 are printed, so rows where both are
            ' empty or zero are left out.
            If ConvertiInNumeroPerDB(Griglia.Rows(CiclaRighe).Cells(7).FormattedValue) <> 0 Or _
            ConvertiInNumeroPerDB(Griglia.Rows(CiclaRighe).Cells(8).FormattedValue) <> 0 Then

                g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Grassetto)"
                g_Comando = g_Comando + "VALUES ("
                ' Each text value passes through ConvertiInStringa before it is placed between the
                ' SQL quotes.
                g_Comando = g_Comando + "'" & ConvertiInStringa(CType(Griglia.Rows(CiclaRighe).Cells(2).FormattedValue, String)) & "',"
                g_Comando = g_Comando + "'" & ConvertiInStringa(CType(Griglia.Rows(CiclaRighe).Cells(7).FormattedValue, String)) & "',"
                g_Comando = g_Comando + "'" & ConvertiInStringa(CType(Griglia.Rows(CiclaRighe).Cells(8).FormattedValue, String)) & "',"
                ' Height 30 is how InserisciCorrispettivi and InserisciCorrispettiviPagati mark
                ' heading rows, so it sets the Grassetto flag.
                If Griglia.Rows(CiclaRighe).Height = 30 Then
                    g_Comando = g_Comando & "" & ConvertiTrueFalse(True) & ""
                Else
                    g_Comando = g_Comando & "" & ConvertiTrueFalse(False) & ""
                End If
                g_Comando = g_Comando + ")"
                ComandoAccess.CommandText = g_Comando
                ComandoAccess.Connection = ConnessioneDBL
                ComandoAccess.ExecuteNonQuery()
                ComandoAccess.Dispose()

            End If

        Next

    End Sub

End Class
