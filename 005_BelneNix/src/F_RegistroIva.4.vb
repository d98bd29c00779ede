' Builds the rows of the VAT settlement grid Griglia in three kinds of section: documents
' registered in TabellaLiquidazioneIva (sales with immediate or deferred VAT), payments received
' on deferred-VAT sales, and payments made on deferred-VAT purchases. Each routine builds a SQL
' string in g_Comando, reads it with a MySqlDataReader, and adds a grey italic section header only
' when there are rows. It then adds one row per record and tags column 9 with "Vendita" or
' "Acquisto". The routines only add to the running totals TotaleADebitoTMP, TotaleVenditeTMP,
' TotaleACreditoTMP, TotaleAcquistiTMP and the g_Iva* fields, so any reset must happen before they
' are called. Deferred sales are listed with their VAT, but that VAT reaches the debit total only
' through the payments section, in proportion to the amount paid in the period.
Imports MySql.Data.MySqlClient

Partial Public Class F_RegistroIva
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds the registered sales section for one VAT chargeability; any Tipo other than "Immediata"
    ''' is treated as "Differita".
    ''' </summary>
    Public Sub InserisciVendite(Tipo As String)

        Dim Comando As New MySqlCommand

        If Tipo = "Immediata" Then
            ' The text returned by QueryGenerale is appended to the fixed WHERE conditions before
            ' the ORDER BY clause is added.
            g_Comando = "Select * FROM TabellaLiquidazioneIva where IvaADebito IS NOT NULL and Tipo = 'Vendita' and EsigibilitaIva = 'Immediata' and TipoMovimento = 'Documento' " & QueryGenerale()
        Else
            g_Comando = "Select * FROM TabellaLiquidazioneIva where IvaADebito IS NOT NULL and Tipo = 'Vendita' and EsigibilitaIva = 'Differita' and TipoMovimento = 'Documento' " & QueryGenerale()
        End If

        ' Checked is a Boolean, so comparing it to Nothing means comparing to False: an unchecked
        ' box gives ascending order by settlement date and then number.
        If OrdinamentoDecrescente.Checked = Nothing Then
            g_Comando = g_Comando & " ORDER BY DataLiquidazioneIva, Numero "
        Else
            g_Comando = g_Comando & " ORDER BY DataLiquidazioneIva DESC, Numero DESC "
        End If


        Comando.CommandText = g_Comando

        ' The reader runs on the shared ConnessioneDB, and the loop below issues no other query on
        ' it.
        Comando.Connection = ConnessioneDB

        Dim Data As MySqlDataReader

        Data = Comando.ExecuteReader

        Dim DataDoc As String
        Dim IndiceDocumento As String
        Dim NumeroDocumento As String
        Dim SerieDocumento As String
        Dim TipoDoc As String
        Dim Anagrafica As String
        Dim VenditaDettaglio As String
        Dim AliquotaIva As String
        Dim IvaAliquotaIva As String
        Dim IvaAliquotaIvaVISUALE As String
        Dim IvaADebito As String
        Dim TotaleVISUALE As String
        Dim IvaVISUALE As String

        ' With no rows, neither the header nor any line is added, so an empty chargeability leaves
        ' no trace in the grid.
        If Data.HasRows Then

            ' Header row: the label goes in column 2 and a blank image in column 0, and the taller
            ' row with bottom-left alignment sets it apart from the detail lines.
            Griglia.Rows.Add()

            If Tipo = "Immediata" Then
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Vendite con iva ad esigibilità immediata »"
                Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
            Else
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Vendite con iva ad esigibilità differita »"
                Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
            End If
            Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Bold Or FontStyle.Italic)
            Griglia.Rows(Griglia.RowCount - 1).Height = 30
            Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image

            Do While Data.Read

                ' Each field is assigned to a String, so the numeric and date columns are shown in
                ' their default text form.
                IndiceDocumento = Data.Item("IndiceDocumento")
                TipoDoc = Data.Item("Documento")
                NumeroDocumento = Data.Item("Numero")
                SerieDocumento = Data.Item("Serie")
                DataDoc = Data.Item("Data")
                Anagrafica = Data.Item("Cliente")

                ' A SplitPayment value of 1 adds the quoted "Split Payment" note between the date
                ' and the customer name, for example: Fattura n° 12 A del 01/03 ("Split Payment")
                ' -  customer.
                If Data.Item("SplitPayment") = 1 Then
                    VenditaDettaglio = TipoDoc & " n° " & NumeroDocumento & " " & SerieDocumento & " del " & DataDoc & " (" & Chr(34) & "Split Payment" & Chr(34) & ")  -  " & Anagrafica
                Else
                    VenditaDettaglio = TipoDoc & " n° " & NumeroDocumento & " " & SerieDocumento & " del " & DataDoc & "  -  " & Anagrafica
                End If

                ' The amounts are formatted with g_DecimaliValuta decimals for display only; the
                ' totals below add the raw IvaADebito value instead.
                TotaleVISUALE = FormatNumber(Data.Item("Totale"), g_DecimaliValuta,,,)
                IvaVISUALE = FormatNumber(Data.Item("Iva"), g_DecimaliValuta,,,)

                ' The rate columns are left blank for every line in this section.
                AliquotaIva = ""
                IvaAliquotaIva = ""

                IvaADebito = FormatNumber(Data.Item("IvaADebito"), g_DecimaliValuta,,,)

                IvaAliquotaIvaVISUALE = ""

                ' Only immediate VAT raises the debit and sales totals. Deferred VAT goes to
                ' g_IvaVenditeRegistrate alone, because InserisciVenditePagate adds the due share
                ' when payments are made.
                If Tipo = "Immediata" Then
                    TotaleADebitoTMP = TotaleADebitoTMP + Data.Item("IvaADebito")
                    TotaleVenditeTMP = TotaleVenditeTMP + Data.Item("IvaADebito")
                Else
                    g_IvaVenditeRegistrate = g_IvaVenditeRegistrate + Data.Item("IvaADebito")
                End If


                Griglia.Rows.Add()

                ' Column layout: 1 document index, 2 description, 3 total, 4 VAT, 5 and 6 rate
                ' fields, 7 VAT due, 8 the other VAT figure, 9 row kind.
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = IndiceDocumento
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = VenditaDettaglio
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = TotaleVISUALE
                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = IvaVISUALE

                If Tipo = "Immediata" Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = AliquotaIva
                    Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = IvaAliquotaIva
                    Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = IvaADebito
                    ' A zero VAT due is shown in light grey so that lines with no debt stand out
                    ' less.
                    If ConvertiInNumeroPerDB(IvaADebito) = 0 Then
                        Griglia.Item(7, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    End If
                    Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = IvaAliquotaIvaVISUALE
                    If ConvertiInNumeroPerDB(IvaAliquotaIvaVISUALE) = 0 Then
                        Griglia.Item(8, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                    End If
                Else
                    ' Deferred lines show their VAT in bold light grey in column 7, as information
                    ' that does not count toward this period's debit.
                    Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = IvaADebito
                    Griglia.Item(7, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Bold)
                    Griglia.Item(7, Griglia.RowCount - 1).Style.ForeColor = Color.LightGray
                End If

                ' Column 9 marks the row kind, so that sales rows can be told apart from purchase
                ' rows.
                Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = "Vendita"

            Loop

        End If

        ' Closing the reader frees ConnessioneDB for the next command run on it.
        Data.Close()

    End Sub

    ''' <summary>
    ''' Adds one line for each payment received in the selected period on sales with deferred VAT.
    ''' The VAT due on each line is the document's VAT in proportion to the amount paid.
    ''' </summary>
    Public Sub InserisciVenditePagate()

        Dim Comando As New MySqlCommand
        Dim Trovato As Boolean = False

        ' The period is filtered on the payment date, not the document date, so an invoice from an
        ' earlier period shows up when it is collected. Avere IS NOT NULL keeps only the credit
        ' side of the schedules.
        g_Comando = "Select * FROM (TabellaScadenze INNER JOIN TabellaPagamentiScadenza ON TabellaPagamentiScadenza.IndiceAssociatoScadenza = TabellaScadenze.Indice)  INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaScadenze.IndiceDocumentoAssociato  where TabellaScadenze.EsigibilitaIva = 'Differita' and TabellaScadenze.RegistroIva = 'Vendita' and TabellaScadenze.Avere IS NOT NULL and Year(TabellaPagamentiScadenza.DataPagamento) = " & Val(Anno.Text) & " "
        If Mensile.Checked = True Then
            g_Comando = g_Comando & " and month(TabellaPagamentiScadenza.DataPagamento) = " & ConvertiMeseInNumero(Mese.Text) & " "
        End If
        ' Only the four exact quarter labels add a month range; any other text, or neither Mensile
        ' nor Trimestrale checked, leaves the whole year of Anno.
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

        If OrdinamentoDecrescente.Checked = Nothing Then
            g_Comando = g_Comando & " ORDER BY TabellaPagamentiScadenza.DataPagamento "
        Else
            g_Comando = g_Comando & " ORDER BY TabellaPagamentiScadenza.DataPagamento DESC "
        End If


        Comando.CommandText = g_Comando

        ' The payments are read on a connection of their own, closed with the reader: the loop reads
        ' the document's VAT and total on ConnessioneDB meanwhile.
        Comando.Connection = New MySqlConnection(g_StringaConnessioneDB)
        Comando.Connection.Open()

        Dim Data As MySqlDataReader

        ' CloseConnection ties the private connection's lifetime to the reader, so Data.Close at
        ' the end also closes it.
        Data = Comando.ExecuteReader(CommandBehavior.CloseConnection)

        If Data.HasRows Then
            Do While Data.Read

                Dim TotaleIVA As String = 0
                Dim Totale As String = 0

                ' Avere is the schedule amount shown as the line total; TotaleIVA is the whole
                ' document's VAT debit, not only this instalment's.
                Totale = Data.Item("Avere")
                TotaleIVA = TrovaIvaADebitoCreditoDaIndiceDocumento(Data.Item("IndiceDocumentoAssociato"), "IvaADebito")
                Dim TotaleIvaPerRiga As Double = Data.Item("TotaleIva")
                ' The header is added before the first payment only, so a period without payments
                ' shows no section at all.
                If Trovato = False Then
                    Griglia.Rows.Add()


                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Pagamenti vendite con iva ad esigibilità differita »"
                    Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
                    Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Bold Or FontStyle.Italic)
                    Griglia.Rows(Griglia.RowCount - 1).Height = 30
                    Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image


                    Trovato = True
                End If

                Dim PercentualeVisuale As Double
                ' The percentage is the share of the document total covered by this payment. For
                ' example, 610 paid on a total of 1,220 gives 50.
                PercentualeVisuale = ((Data.Item("ImportoPagamento") / ConvertiInNumero(TrovaDatiDocumentoDaIndice(Data.Item("IndiceDocumentoAssociato"), "TotaleONetto"))) * 100)
                ' The VAT due on the line is that share of the document VAT, rounded to 4
                ' decimals. With VAT 220 and 50 %, it is 220 / 100 * 50 = 110.
                Dim IvaADebitoPerRigaVisuale As Double = FormatNumber(TotaleIVA / 100 * PercentualeVisuale, 4,,,)
                Dim Riferimento As String = Data.Item("Riferimento")

                Griglia.Rows.Add()

                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                ' Descrizione255 is placed between the reference and the bracketed payment date
                ' and description only when it is neither null nor empty.
                If Not IsDBNull(Data.Item("Descrizione255")) Then
                    If Data.Item("Descrizione255") = "" Then
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = Riferimento & " (" & Data.Item("DataPagamento") & " - " & Data.Item("DescrizionePagamento") & ") - " & Data.Item("Anagrafica")
                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = Riferimento & " - " & Data.Item("Descrizione255") & " (" & Data.Item("DataPagamento") & " - " & Data.Item("DescrizionePagamento") & ") - " & Data.Item("Anagrafica")
                    End If
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = Riferimento & " (" & Data.Item("DataPagamento") & " - " & Data.Item("DescrizionePagamento") & ") - " & Data.Item("Anagrafica")
                End If


                ' Total and VAT are shown with a fixed 2 decimals here, not g_DecimaliValuta as in
                ' the registered sales section.
                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(Totale, 2,,,)

                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(TotaleIvaPerRiga, 2,,,)
                ' The computed share goes in both column 5 and column 7, while column 8 (credit)
                ' stays blank for a sale.
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = IvaADebitoPerRigaVisuale
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = FormatNumber(PercentualeVisuale, 2,,,) & " %"
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = IvaADebitoPerRigaVisuale
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = "Vendita"
                ' The same rounded share raises the debit total, the sales total and
                ' g_IvaVenditePagate, so the three stay consistent with what the grid shows.
                TotaleADebitoTMP = TotaleADebitoTMP + IvaADebitoPerRigaVisuale
                TotaleVenditeTMP = TotaleVenditeTMP + IvaADebitoPerRigaVisuale
                g_IvaVenditePagate = g_IvaVenditePagate + IvaADebitoPerRigaVisuale

            Loop
        End If

        Data.Close()
    End Sub

    ''' <summary>
    ''' Does the same as InserisciVenditePagate for payments made on purchases with deferred VAT,
    ''' but feeds the credit totals.
    ''' </summary>
    Public Sub InserisciAcquistiPagati()

        Dim Comando As New MySqlCommand
        Dim Trovato As Boolean = False

        ' Dare IS NOT NULL keeps only the debit side of the purchase schedules.
        g_Comando = "Select * FROM (TabellaScadenze INNER JOIN TabellaPagamentiScadenza ON TabellaPagamentiScadenza.IndiceAssociatoScadenza = TabellaScadenze.Indice)  INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaScadenze.IndiceDocumentoAssociato  where TabellaScadenze.EsigibilitaIva = 'Differita' and TabellaScadenze.RegistroIva = 'Acquisto' and TabellaScadenze.Dare IS NOT NULL and Year(TabellaPagamentiScadenza.DataPagamento) = " & Val(Anno.Text) & " "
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

        If OrdinamentoDecrescente.Checked = Nothing Then
            g_Comando = g_Comando & " ORDER BY TabellaPagamentiScadenza.DataPagamento "
        Else
            g_Comando = g_Comando & " ORDER BY TabellaPagamentiScadenza.DataPagamento DESC "
        End If


        Comando.CommandText = g_Comando

        ' The payments are read on a connection of their own, closed with the reader: the loop reads
        ' the document's VAT and total on ConnessioneDB meanwhile.
        Comando.Connection = New MySqlConnection(g_StringaConnessioneDB)
        Comando.Connection.Open()

        Dim Data As MySqlDataReader

        Data = Comando.ExecuteReader(CommandBehavior.CloseConnection)

        If Data.HasRows Then
            Do While Data.Read

                Dim TotaleIVA As String = 0
                Dim Totale As String = 0

                Totale = Data.Item("Dare")
                ' The document's VAT credit is fetched on ConnessioneDB while the payment reader
                ' still holds its own connection.
                TotaleIVA = TrovaIvaADebitoCreditoDaIndiceDocumento(Data.Item("IndiceDocumentoAssociato"), "IvaACredito")
                Dim TotaleIvaPerRiga As String = Data.Item("TotaleIva")

                If Trovato = False Then
                    Griglia.Rows.Add()

                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = "« Pagamenti acquisti con iva ad esigibilità differita »"
                    Griglia.Item(2, Griglia.RowCount - 1).Style.ForeColor = Color.DimGray
                    Griglia.Item(2, Griglia.RowCount - 1).Style.Font = New Font("Arial", 8, FontStyle.Bold Or FontStyle.Italic)
                    Griglia.Rows(Griglia.RowCount - 1).Height = 30
                    Griglia.Rows(Griglia.RowCount - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomLeft
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image

                    Trovato = True
                End If

                Dim PercentualeVisuale As Double
                PercentualeVisuale = ((Data.Item("ImportoPagamento") / ConvertiInNumero(TrovaDatiDocumentoDaIndice(Data.Item("IndiceDocumentoAssociato"), "TotaleONetto"))) * 100)
                ' The credit share is rounded to 2 decimals, while the sales payments use 4, so
                ' equal inputs can total differently on the two sides.
                Dim IvaACreditoPerRigaVisuale As Double = FormatNumber(TotaleIVA / 100 * PercentualeVisuale, 2,,,)
                Dim Riferimento As String = Data.Item("Riferimento")

                Griglia.Rows.Add()

                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = ImmagineBianca.Image
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = ""
                Dim DaOmettere As String

                ' A reference that starts with "Rif." loses those four characters. For example,
                ' "Rif. 12/A" becomes " 12/A", keeping the leading space.
                If Mid(Riferimento, 1, 4) = "Rif." Then
                    DaOmettere = Mid(Riferimento, 5, Len(Riferimento))
                Else
                    DaOmettere = Riferimento
                End If

                ' OrElse stops before the comparison when the value is DBNull, so a null or empty
                ' description gives the same shorter text.
                If IsDBNull(Data.Item("Descrizione255")) OrElse Data.Item("Descrizione255") = "" Then
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = DaOmettere & " (" & Data.Item("DataPagamento") & " - " & Data.Item("DescrizionePagamento") & ") - " & Data.Item("Anagrafica")
                Else
                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = DaOmettere & " - " & Data.Item("Descrizione255") & " (" & Data.Item("DataPagamento") & " - " & Data.Item("DescrizionePagamento") & ") - " & Data.Item("Anagrafica")
                End If


                Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = FormatNumber(Totale, 2,,,)

                Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = FormatNumber(TotaleIvaPerRiga, 2,,,)
                Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = IvaACreditoPerRigaVisuale
                Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = FormatNumber(PercentualeVisuale, 2,,,) & " %"
                ' Column 7 (debit) is blank and the credit share goes in column 8, the reverse of
                ' the sales payments.
                Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = ""
                Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = IvaACreditoPerRigaVisuale
                Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = "Acquisto"
                ' The credit share raises the credit total, the purchases total and
                ' g_IvaAcquistiPagate together.
                TotaleACreditoTMP = TotaleACreditoTMP + IvaACreditoPerRigaVisuale
                TotaleAcquistiTMP = TotaleAcquistiTMP + IvaACreditoPerRigaVisuale
                g_IvaAcquistiPagate = g_IvaAcquistiPagate + IvaACreditoPerRigaVisuale

            Loop
        End If

        ' Closes the reader and, through CloseConnection, the connection opened for this query.
        Data.Close()
    End Sub


End Class
