' Fills three grids on the job form from MySQL: the job's documents, its open instalments and its
' settled instalments. Each block empties its grid and builds a SELECT in the shared g_Comando
' string. The query filters on the numeric value of IndiceCommessa and, when SituazioneAl holds an
' accepted date, on DataDocumento up to that date inclusive. It then copies row by row into the
' grid while summing amounts, and may append a separator row and a totals row. All readers use the
' shared ConnessioneDB connection, so each is closed before the next query runs.
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Public Class F_Commessa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the job's documents in GrigliaDocumenti and, when either credit/debit filter checkbox
    ''' is ticked, appends signed totals of VAT, taxable amount, document total and the
    ''' search-display total.
    ''' </summary>
    Sub InserisciDocumenti()
        Dim MyLetturaDocumenti As MySqlDataReader
        Dim MyCommand As MySqlCommand
        Dim TotaleImponibile As Double = 0
        Dim TotaleIva As Double = 0
        Dim TotaleDocumento As Double = 0
        Dim Indice As Long
        Dim TotaleDaVisualizzareInCercaDocumenti As Double = 0
        Dim i As Integer

        MyCommand = New MySqlCommand()

        ' Starting from an empty grid keeps the counter i equal to the index of the row just
        ' added, which the alternating colour below relies on.
        GrigliaDocumenti.RowCount = 0

        TotaleImponibile = 0
        TotaleIva = 0
        TotaleDocumento = 0
        Indice = 1
        TotaleDaVisualizzareInCercaDocumenti = 0
        i = 0


        ' Val turns non-numeric or empty text into 0, so an empty job field queries IndiceCommessa
        ' = 0. The INNER JOIN drops any document whose code has no row in
        ' TabellaParametriDocumenti.
        g_Comando = "Select * From TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento " & _
                    "Where TabellaDocumenti.IndiceCommessa = " & Val(IndiceCommessa.Text)
        ' If both checkboxes are ticked, this condition and the next one contradict each other, so
        ' the query returns no rows and the grid stays empty.
        If SoloDocumentiCheCreanoCreditoDebito.Checked = True Then
            g_Comando = g_Comando & " and (TabellaParametriDocumenti.CreaDebito = 1 or TabellaParametriDocumenti.CreaCredito = 1) "
        End If
        If SoloDocumentiCheNonCreanoCreditoDebito.Checked = True Then
            g_Comando = g_Comando & " and TabellaParametriDocumenti.CreaDebito = 0 and TabellaParametriDocumenti.CreaCredito = 0 "
        End If
        ' An upper date bound is added only when IsDateCris accepts the text. Otherwise every
        ' date is included.
        If IsDateCris(SituazioneAl.Text) = True Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(SituazioneAl.Text)) & "' "
        End If

        ' Sorting by date and then by Indice gives a fixed order to documents that share a date.
        g_Comando = g_Comando & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice "

        MyCommand.CommandText = g_Comando

        MyCommand.Connection = ConnessioneDB
        ' MySQL Connector/NET allows only one open reader per connection, so this reader must be
        ' closed before any other command runs on ConnessioneDB.
        MyLetturaDocumenti = MyCommand.ExecuteReader

        If MyLetturaDocumenti.HasRows() Then
            Do While MyLetturaDocumenti.Read
                GrigliaDocumenti.Rows.Add()
                ' Cells are filled by position 0 to 11, so the grid's column order must match
                ' these indexes. The cells show unsigned amounts; only the running totals below
                ' carry a sign.
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(0).Value = MyLetturaDocumenti("Indice")
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(1).Value = MyLetturaDocumenti("CodiceDocumento")
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(2).Value = MyLetturaDocumenti("TipoDocumento")
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(3).Value = MyLetturaDocumenti("NumeroDocumento")
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(4).Value = MyLetturaDocumenti("SerieDocumento")
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(5).Value = FormatDateTime(MyLetturaDocumenti("DataDocumento"), DateFormat.ShortDate)
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(6).Value = MyLetturaDocumenti("RagioneSociale")
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(7).Value = FormatNumber(MyLetturaDocumenti("TotaleIva"), g_DecimaliValuta)
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(8).Value = FormatNumber(MyLetturaDocumenti("TotaleImponibile"), g_DecimaliValuta)
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(9).Value = FormatNumber(MyLetturaDocumenti("TotaleDocumento"), g_DecimaliValuta)
                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(10).Value = FormatNumber(MyLetturaDocumenti("TotaleDaVisualizzareInCercaDocumenti"), g_DecimaliValuta)

                ' Chooses the sign: documents with CreaDebito = 1 subtract, while all others,
                ' including a NULL CreaDebito, add. For example, a 100 document with CreaDebito =
                ' 0 and a 40 document with CreaDebito = 1 give TotaleDocumento = 60.
                If IsDBNull(MyLetturaDocumenti("CreaDebito")) = False Then
                    If MyLetturaDocumenti("CreaDebito") = 1 Then
                        Indice = -1
                    Else
                        Indice = 1
                    End If
                Else
                    Indice = 1
                End If

                TotaleIva = TotaleIva + ConvertiInNumeroPerDB(MyLetturaDocumenti("TotaleIva")) * Indice
                TotaleImponibile = TotaleImponibile + ConvertiInNumeroPerDB(MyLetturaDocumenti("TotaleImponibile")) * Indice
                TotaleDocumento = TotaleDocumento + ConvertiInNumeroPerDB(MyLetturaDocumenti("TotaleDocumento")) * Indice
                TotaleDaVisualizzareInCercaDocumenti = TotaleDaVisualizzareInCercaDocumenti + ConvertiInNumeroPerDB(MyLetturaDocumenti("TotaleDaVisualizzareInCercaDocumenti")) * Indice

                GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(11).Value = "Apri"

                ' i counts data rows from 0, so rows 1, 3, 5 (the second, fourth, sixth) get the
                ' WhiteSmoke background and the even rows keep the default colour.
                If i Mod 2 = 0 Then
                Else
                    GrigliaDocumenti.Rows.Item(i).DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
                End If

                i = i + 1
            Loop
        End If

        ' Closing here frees ConnessioneDB for the next query, including the ones in
        ' InserisciScadenze.
        MyLetturaDocumenti.Close()

        ' Totals are appended only when a filter is active and at least one document was read.
        ' Without a filter no totals rows are added, although the sums are still computed.
        If GrigliaDocumenti.RowCount > 0 And (SoloDocumentiCheCreanoCreditoDebito.Checked = True Or SoloDocumentiCheNonCreanoCreditoDebito.Checked = True) Then
            GrigliaDocumenti.Rows.Add()
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(7).Value = "--------------------"
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(8).Value = "--------------------"
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(9).Value = "--------------------"
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(10).Value = "--------------------"
            ' The separator row and the totals row take CodiceCommessa's background colour, which
            ' sets them apart from the data rows.
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).DefaultCellStyle.BackColor = CodiceCommessa.BackColor
            GrigliaDocumenti.Rows.Add()
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(7).Value = FormatNumber(TotaleIva, g_DecimaliValuta)
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(8).Value = FormatNumber(TotaleImponibile, g_DecimaliValuta)
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(9).Value = FormatNumber(TotaleDocumento, g_DecimaliValuta)
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).Cells(10).Value = FormatNumber(TotaleDaVisualizzareInCercaDocumenti, g_DecimaliValuta)
            GrigliaDocumenti.Rows(GrigliaDocumenti.RowCount - 1).DefaultCellStyle.BackColor = CodiceCommessa.BackColor
        End If

        ' Scrolls so the last two rows, the totals when present, are in view. With 6 rows, row
        ' index 4 becomes the first displayed. With 2 rows or fewer, nothing scrolls.
        If GrigliaDocumenti.RowCount > 2 Then
            GrigliaDocumenti.FirstDisplayedScrollingRowIndex = GrigliaDocumenti.RowCount - 2
        End If

        ' Removes the selection the grid places on its first cell, so no row looks chosen after a
        ' refresh.
        GrigliaDocumenti.ClearSelection()

    End Sub

    ''' <summary>
    ''' Fills GrigliaScadenzeDaSaldare with instalments not yet settled and GrigliaScadenzeSaldate
    ''' with settled ones, reusing one command and the same counters for both. Each grid gets a
    ''' Dare/Avere totals pair.
    ''' </summary>
    Sub InserisciScadenze()
        Dim MyLetturaScadenze As MySqlDataReader
        Dim MyCommand As MySqlCommand
        Dim TotaleDare As Double = 0
        Dim TotaleAvere As Double = 0
        Dim TotaleScadenze As Double = 0
        Dim i As Integer

        MyCommand = New MySqlCommand()

        GrigliaScadenzeDaSaldare.RowCount = 0

        TotaleDare = 0
        TotaleAvere = 0
        TotaleScadenze = 0
        i = 0


        ' Open instalments are those with Saldata = 0 and Insoluta = 0. The join keeps only
        ' instalments whose IndiceDocumentoAssociato matches an existing document.
        g_Comando = "Select * From TabellaScadenze INNER JOIN TabellaDocumenti ON TabellaScadenze.IndiceDocumentoAssociato = TabellaDocumenti.Indice " & _
                    "Where TabellaScadenze.IndiceCommessa = " & Val(IndiceCommessa.Text) & " and Saldata = 0 and Insoluta = 0 "
        ' The date bound applies to the linked document's DataDocumento, not to the instalment's
        ' own Data, which only sets the order.
        If IsDateCris(SituazioneAl.Text) = True Then
            g_Comando = g_Comando & " and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(SituazioneAl.Text)) & "' "
        End If

        g_Comando = g_Comando & " ORDER BY Data, TabellaScadenze.Indice"

        MyCommand.CommandText = g_Comando

        MyCommand.Connection = ConnessioneDB
        MyLetturaScadenze = MyCommand.ExecuteReader

        If MyLetturaScadenze.HasRows() Then
            Do While MyLetturaScadenze.Read
                GrigliaScadenzeDaSaldare.Rows.Add()
                GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(0).Value = MyLetturaScadenze("Indice")
                GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(1).Value = FormatDateTime(MyLetturaScadenze("Data"), DateFormat.ShortDate)
                GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(2).Value = MyLetturaScadenze("Anagrafica")
                GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(3).Value = MyLetturaScadenze("Descrizione")
                GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(4).Value = MyLetturaScadenze("Riferimento")
                ' Whether Dare or Avere is non-null picks the column, but the amount shown and
                ' summed is ResiduoDaPagare. If both are non-null, the amount appears in both
                ' columns and is added to both totals.
                If IsDBNull(MyLetturaScadenze("Dare")) = False Then
                    GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(5).Value = FormatNumber(MyLetturaScadenze("ResiduoDaPagare"), g_DecimaliValuta)
                    TotaleDare = TotaleDare + MyLetturaScadenze("ResiduoDaPagare")
                End If
                If IsDBNull(MyLetturaScadenze("Avere")) = False Then
                    GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(6).Value = FormatNumber(MyLetturaScadenze("ResiduoDaPagare"), g_DecimaliValuta)
                    TotaleAvere = TotaleAvere + MyLetturaScadenze("ResiduoDaPagare")
                End If


                GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(7).Value = "Apri"

                ' Same alternating colour as the documents grid, valid because the grid was
                ' emptied above and i tracks the new row's index.
                If i Mod 2 = 0 Then
                Else
                    GrigliaScadenzeDaSaldare.Rows.Item(i).DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
                End If

                i = i + 1
            Loop
        End If

        ' Must be closed before the settled-instalment query reuses MyCommand on the same
        ' connection.
        MyLetturaScadenze.Close()

        ' Unlike the documents grid, these totals rows are added whenever at least one instalment
        ' was read, with no filter condition.
        If GrigliaScadenzeDaSaldare.RowCount > 0 Then
            GrigliaScadenzeDaSaldare.Rows.Add()
            GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(5).Value = "--------------------"
            GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(6).Value = "--------------------"
            GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).DefaultCellStyle.BackColor = CodiceCommessa.BackColor
            GrigliaScadenzeDaSaldare.Rows.Add()
            GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(5).Value = FormatNumber(TotaleDare, g_DecimaliValuta)
            GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).Cells(6).Value = FormatNumber(TotaleAvere, g_DecimaliValuta)
            GrigliaScadenzeDaSaldare.Rows(GrigliaScadenzeDaSaldare.RowCount - 1).DefaultCellStyle.BackColor = CodiceCommessa.BackColor
        End If

        If GrigliaScadenzeDaSaldare.RowCount > 2 Then
            GrigliaScadenzeDaSaldare.FirstDisplayedScrollingRowIndex = GrigliaScadenzeDaSaldare.RowCount - 2
        End If

        GrigliaScadenzeDaSaldare.ClearSelection()


        ' The settled grid is built the same way, so the counters are reset and do not carry over
        ' the open-instalment sums.
        GrigliaScadenzeSaldate.RowCount = 0

        TotaleDare = 0
        TotaleAvere = 0
        TotaleScadenze = 0
        i = 0


        ' Settled instalments need only Saldata = 1. Insoluta is not checked here, so a settled
        ' row is listed whatever its Insoluta value.
        g_Comando = "Select * From TabellaScadenze INNER JOIN TabellaDocumenti ON TabellaScadenze.IndiceDocumentoAssociato = TabellaDocumenti.Indice " & _
                    "Where TabellaScadenze.IndiceCommessa = " & Val(IndiceCommessa.Text) & " and Saldata = 1 "
        If IsDateCris(SituazioneAl.Text) = True Then
            g_Comando = g_Comando & " and DataDocumento <= '" & ConvertiInDataPerDBMySQL(DateValue(SituazioneAl.Text)) & "' "
        End If
        g_Comando = g_Comando & " ORDER BY Data, TabellaScadenze.Indice"

        MyCommand.CommandText = g_Comando

        MyCommand.Connection = ConnessioneDB
        MyLetturaScadenze = MyCommand.ExecuteReader

        If MyLetturaScadenze.HasRows() Then
            Do While MyLetturaScadenze.Read
                GrigliaScadenzeSaldate.Rows.Add()
                GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(0).Value = MyLetturaScadenze("Indice")
                GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(1).Value = FormatDateTime(MyLetturaScadenze("Data"), DateFormat.ShortDate)
                GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(2).Value = MyLetturaScadenze("Anagrafica")
                GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(3).Value = MyLetturaScadenze("Descrizione")
                GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(4).Value = MyLetturaScadenze("Riferimento")
                ' Settled rows show and sum the full Dare and Avere amounts, not the remaining
                ' ResiduoDaPagare used for open instalments.
                If IsDBNull(MyLetturaScadenze("Dare")) = False Then
                    GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(5).Value = FormatNumber(MyLetturaScadenze("Dare"), g_DecimaliValuta)
                    TotaleDare = TotaleDare + MyLetturaScadenze("Dare")
                End If
                If IsDBNull(MyLetturaScadenze("Avere")) = False Then
                    GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(6).Value = FormatNumber(MyLetturaScadenze("Avere"), g_DecimaliValuta)
                    TotaleAvere = TotaleAvere + MyLetturaScadenze("Avere")
                End If

                GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(7).Value = "Apri"

                If i Mod 2 = 0 Then
                Else
                    GrigliaScadenzeSaldate.Rows.Item(i).DefaultCellStyle.BackColor = System.Drawing.Color.WhiteSmoke
                End If

                i = i + 1
            Loop
        End If

        MyLetturaScadenze.Close()

        ' Appends the separator row and the Dare/Avere totals row whenever at least one settled
        ' instalment was read.
        If GrigliaScadenzeSaldate.RowCount > 0 Then
            GrigliaScadenzeSaldate.Rows.Add()
            GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(5).Value = "--------------------"
            GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(6).Value = "--------------------"
            GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).DefaultCellStyle.BackColor = CodiceCommessa.BackColor
            GrigliaScadenzeSaldate.Rows.Add()
            GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(5).Value = FormatNumber(TotaleDare, g_DecimaliValuta)
            GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).Cells(6).Value = FormatNumber(TotaleAvere, g_DecimaliValuta)
            GrigliaScadenzeSaldate.Rows(GrigliaScadenzeSaldate.RowCount - 1).DefaultCellStyle.BackColor = CodiceCommessa.BackColor
        End If

        ' Keeps the last two rows, the separator and the totals, in view when the list is longer
        ' than the visible area.
        If GrigliaScadenzeSaldate.RowCount > 2 Then
            GrigliaScadenzeSaldate.FirstDisplayedScrollingRowIndex = GrigliaScadenzeSaldate.RowCount - 2
        End If

        GrigliaScadenzeSaldate.ClearSelection()

    End Sub


End Class
