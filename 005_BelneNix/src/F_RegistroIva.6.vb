' Fills a local print table with the VAT lines of each sales or purchase document listed in the
' grid, and rebuilds the small totals grid of VAT owed and VAT credit.
' PreparaStampaRegistroVenditeAcquisti empties TabellaStampa on the local connection, then reads
' each chosen document's VAT rows from the MySQL connection and writes one print row per VAT row.
' AggiornaGrigliaRiepilogo reads the form's totals and the EsistenzaCorrispettivi flag to lay out
' two or three summary rows. The remaining handlers keep both grids free of selection, set the
' hand cursor, and reload the summary or settlement after menu and button actions.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb


Partial Public Class F_RegistroIva
    Inherits System.Windows.Forms.Form

    Public Sub PreparaStampaRegistroVenditeAcquisti(ByVal Tipo As String)
        Dim ComandoMDBLocale As New OleDbCommand
        Dim ComandoDB As New MySqlCommand

        ' Empties the print table first, so that only the rows written by this run are in it.
        g_Comando = "DELETE from TabellaStampa "

        ComandoMDBLocale.CommandText = g_Comando
        ComandoMDBLocale.Connection = ConnessioneDBL
        ComandoMDBLocale.ExecuteNonQuery()
        ComandoMDBLocale.Dispose()

        Dim Descrizione As String = ""
        Dim i As Integer
        Dim DatiIva As Boolean
        Dim DettaglioStampato As Boolean
        Dim Elaborazione As String
        Dim Lettore As MySqlDataReader

        For i = 0 To Griglia.RowCount - 1 Step 1

            ' And binds tighter than Or, so a row qualifies when column 9 equals Tipo and column 1
            ' holds a document index above zero, and then either column 7 or 8 has text, or both
            ' are empty and the description cell is maroon or green. VB's And and Or here evaluate
            ' every operand.
            If Griglia.Rows(i).Cells(9).FormattedValue = Tipo And Val(Griglia.Rows(i).Cells(1).FormattedValue) > 0 And (Griglia.Rows(i).Cells(7).FormattedValue <> "" Or Griglia.Rows(i).Cells(8).FormattedValue <> "" Or (Griglia(2, i).Style.ForeColor = Color.Maroon Or Griglia(2, i).Style.ForeColor = Color.Green) And Griglia.Rows(i).Cells(7).FormattedValue = "" And Griglia.Rows(i).Cells(8).FormattedValue = "") Then
                ' Marks the next VAT row as the document's first one. For a document with two VAT
                ' codes, the first print row carries the grid description and the second leaves
                ' Descrizione1 empty.
                DettaglioStampato = True

                ' The join with TabellaDocumenti gives one reader row per VAT entry of the
                ' document whose index is in column 1.
                Elaborazione = "Select * FROM TabellaIvaDelDocumento INNER JOIN TabellaDocumenti ON TabellaDocumenti.Indice = TabellaIvaDelDocumento.IndiceDocumento " & _
                    " where TabellaIvaDelDocumento.IndiceDocumento = " & Val(Griglia.Rows(i).Cells(1).FormattedValue) & "  "

                ComandoDB.CommandText = Elaborazione
                ComandoDB.Connection = ConnessioneDB

                ' ComandoDB and its connection are reused for every qualifying grid row, so each
                ' reader must be closed before the next ExecuteReader.
                Lettore = ComandoDB.ExecuteReader

                If Lettore.HasRows Then

                    Do While Lettore.Read

                        ' Apart from Descrizione1, both branches build the same INSERT: VAT code,
                        ' taxable amount, tax amount and a VAT-chargeability tag.
                        If DettaglioStampato = True Then

                            g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4, Descrizione5)"
                            g_Comando = g_Comando & "VALUES ("
                            g_Comando = g_Comando & "'" & ConvertiInStringa(Griglia.Rows(i).Cells(2).FormattedValue) & "',"
                            g_Comando = g_Comando & "'" & ConvertiInStringa(Lettore.Item("Codice")) & "',"
                            g_Comando = g_Comando & "'" & ConvertiInStringa(Lettore.Item("Imponibile")) & "',"
                            g_Comando = g_Comando & "'" & ConvertiInStringa(Lettore.Item("Importo")) & "', "

                            ' Split payment documents get an empty Descrizione5. Otherwise it
                            ' holds the first character of EsigibilitaIva in brackets, so a value
                            ' starting with "D" prints as "(D)".
                            If Griglia.Rows(i).Cells(2).FormattedValue.ToString.Contains("Split Payment") Then
                                g_Comando = g_Comando & "''"
                            Else
                                g_Comando = g_Comando & "'(" & ConvertiInStringa(Mid(Lettore.Item("EsigibilitaIva"), 1, 1)) & ")'"
                            End If

                            g_Comando = g_Comando & ")"

                            ' From here on, the same document's further VAT rows fall into the
                            ' Else branch with a blank description.
                            DettaglioStampato = False

                        Else
                            g_Comando = "INSERT INTO TabellaStampa (Descrizione1, Descrizione2, Descrizione3, Descrizione4, Descrizione5)"
                            g_Comando = g_Comando & "VALUES ("
                            g_Comando = g_Comando & "'" & "" & "',"
                            g_Comando = g_Comando & "'" & ConvertiInStringa(Lettore.Item("Codice")) & "',"
                            g_Comando = g_Comando & "'" & ConvertiInStringa(Lettore.Item("Imponibile")) & "',"
                            g_Comando = g_Comando & "'" & ConvertiInStringa(Lettore.Item("Importo")) & "', "

                            If Griglia.Rows(i).Cells(2).FormattedValue.ToString.Contains("Split Payment") Then
                                g_Comando = g_Comando & "''"
                            Else
                                g_Comando = g_Comando & "'(" & ConvertiInStringa(Mid(Lettore.Item("EsigibilitaIva"), 1, 1)) & ")'"
                            End If

                            g_Comando = g_Comando & ")"
                        End If

                        ComandoMDBLocale.CommandText = g_Comando
                        ComandoMDBLocale.Connection = ConnessioneDBL
                        ComandoMDBLocale.ExecuteNonQuery()
                        ComandoMDBLocale.Dispose()

                    Loop
                End If

                ' Closes the reader because a MySQL connection serves only one open reader at a
                ' time, and the next qualifying row runs a new query on it.
                Lettore.Close()

            End If
        Next

    End Sub

    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        ' The grid is read-only, so mouse-up and selection changes both wipe any highlighted
        ' selection.
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()

    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        ' Leaving a cell resets the cursor that CellMouseMove may have set to a hand.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' Column 0 opens the row's document (Griglia_Click), on rows that have one.
        If e.ColumnIndex = 0 And e.RowIndex >= 0 AndAlso Val(Griglia.Rows(e.RowIndex).Cells(1).FormattedValue) <> 0 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The VAT to pay (red) and the credit (green) lie on the same spot: only the one that holds an
    ''' amount is shown.
    ''' </summary>
    Private Sub IvaDaVersare_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IvaDaVersareADebito.TextChanged, IvaDaVersareACredito.TextChanged
        IvaDaVersareADebito.Visible = IvaDaVersareADebito.Text <> "..."
        IvaDaVersareACredito.Visible = IvaDaVersareACredito.Text <> "..."
    End Sub

    Private Sub OrdinamentoCrescente_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OrdinamentoCrescente.MouseUp
        ' Both sort buttons just reload through CaricaLiquidazioneIVA, and no sort order is passed
        ' from here.
        CaricaLiquidazioneIVA()

    End Sub

    Private Sub OrdinamentoDecrescente_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles OrdinamentoDecrescente.MouseUp
        CaricaLiquidazioneIVA()

    End Sub

    ''' <summary>
    ''' Rebuilds the totals grid from scratch. Sales and receipts go in the red debit column,
    ''' purchases go in the green credit column, and a zero total is shown as an empty cell.
    ''' </summary>
    Public Sub AggiornaGrigliaRiepilogo()

        ' The grid stays hidden while its columns are rebuilt, then is shown again after the sort
        ' modes are set.
        GrigliaTotali.Visible = False
        GrigliaTotali.DataSource = Nothing
        GrigliaTotali.RowCount = 1
        GrigliaTotali.CurrentCell = Nothing
        ' Removing every column lets the inserts at positions 0, 1 and 2 start from an empty grid
        ' on every call, instead of adding to the columns from an earlier call.
        GrigliaTotali.ColumnCount = 0
        GrigliaTotali.Refresh()
        GrigliaTotali.AutoGenerateColumns = False

        Dim Colonna2 As New DataGridViewTextBoxColumn
        Dim Colonna3Iva As New DataGridViewTextBoxColumn
        Dim Colonna0 As New DataGridViewTextBoxColumn

        Colonna2.Width = 78
        ' The label column takes up whatever width the two fixed 65-pixel amount columns leave.
        Colonna2.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Colonna3Iva.HeaderText = "a Debito"
        Colonna3Iva.DefaultCellStyle.Format = g_FormatoValuta
        Colonna3Iva.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna3Iva.DefaultCellStyle.ForeColor = Color.FromArgb(192, 0, 0)
        Colonna3Iva.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Colonna3Iva.Width = 65

        Colonna0.HeaderText = "a Credito"
        Colonna0.DefaultCellStyle.Format = g_FormatoValuta
        Colonna0.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Colonna0.DefaultCellStyle.ForeColor = Color.Green
        Colonna0.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Colonna0.Width = 65

        GrigliaTotali.Columns.Insert(0, Colonna2)
        GrigliaTotali.Columns.Insert(1, Colonna3Iva)
        GrigliaTotali.Columns.Insert(2, Colonna0)

        GrigliaTotali.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaTotali.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaTotali.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaTotali.Visible = True

        ' With receipts the layout is Vendite, Corrispettivi, Acquisti. Without them it is
        ' Vendite, Acquisti, so the purchases row moves from index 2 to index 1.
        If EsistenzaCorrispettivi = True Then
            GrigliaTotali.RowCount = 3
        Else
            GrigliaTotali.RowCount = 2
        End If

        GrigliaTotali.Rows(0).Cells(0).Value = "Vendite"
        ' An empty string rather than 0 leaves the cell blank instead of showing a formatted zero
        ' amount.
        If TotaleVenditeTMP <> 0 Then
            GrigliaTotali.Rows(0).Cells(1).Value = TotaleVenditeTMP
        Else
            GrigliaTotali.Rows(0).Cells(1).Value = ""
        End If

        If EsistenzaCorrispettivi = True Then
            GrigliaTotali.Rows(1).Cells(0).Value = "Corrispettivi"
            If TotaleCorrispettiviTMP <> 0 Then
                GrigliaTotali.Rows(1).Cells(1).Value = TotaleCorrispettiviTMP
            Else
                GrigliaTotali.Rows(1).Cells(1).Value = ""
            End If

            GrigliaTotali.Rows(2).Cells(0).Value = "Acquisti"
            If TotaleAcquistiTMP <> 0 Then
                GrigliaTotali.Rows(2).Cells(2).Value = TotaleAcquistiTMP
            Else
                GrigliaTotali.Rows(2).Cells(2).Value = ""
            End If

        Else

            GrigliaTotali.Rows(1).Cells(0).Value = "Acquisti"
            If TotaleAcquistiTMP <> 0 Then
                GrigliaTotali.Rows(1).Cells(2).Value = TotaleAcquistiTMP
            Else
                GrigliaTotali.Rows(1).Cells(2).Value = ""
            End If

        End If

        ' Clears the cell that the grid selects by default after rows are added.
        GrigliaTotali.ClearSelection()

    End Sub

    Private Sub GrigliaTotali_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaTotali.MouseUp
        GrigliaTotali.ClearSelection()

    End Sub

    Private Sub GrigliaTotali_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaTotali.SelectionChanged
        GrigliaTotali.ClearSelection()

    End Sub

    Private Sub RiallineaSituazioneIvaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RiallineaSituazioneIvaToolStripMenuItem.Click

        ' Under the read-only licence the realignment window never opens.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Errors raised while showing or focusing the realignment form are ignored, and On Error
        ' GoTo 0 turns normal error handling back on before returning.
        On Error Resume Next
        F_RiallineamentoRegistroIva.Show()
        F_RiallineamentoRegistroIva.WindowState = FormWindowState.Normal
        F_RiallineamentoRegistroIva.Griglia.Focus()
        On Error GoTo 0
    End Sub

    Private Sub CreditiDebitiPeriodiPrecedenti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreditiDebitiPeriodiPrecedenti.Click

        ' ShowDialog blocks until the previous-periods window closes, so both reloads run
        ' afterwards and pick up any carried-over credit or debit changed there.
        F_RiepilogoIva.ShowDialog()
        CaricaRiepilogoIva()
        CaricaLiquidazioneIVA()

    End Sub

End Class
