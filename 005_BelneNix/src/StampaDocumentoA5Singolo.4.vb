' Fills the footer and totals sections of an A5 document report from the open document form
' F_Documenti, and styles the report header from the configuration table. Each report Format event
' reads grid cells and text boxes on that form and copies their formatted text into fixed report
' controls, so the form must stay loaded and populated while the report renders.
' CaricaIntestazione reads one configuration row over the shared connection ConnessioneDB and sets
' the fonts and colours of the seven header controls. TrovaCorrispettivoPagato supplies the paid
' amount that GroupFooter1_Format needs when a document is only partly paid.
Imports System.Drawing.Printing
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data.MySqlClient

Partial Public Class StampaDocumentoA5Singolo
    Inherits DataDynamics.ActiveReports.ActiveReport

    ''' <summary>
    ''' Runs when the report footer is laid out and calls AggiornaTotali first. It then copies the
    ''' VAT summary into three fixed slots and the payment schedule into five fixed slots. If a grid
    ''' has more rows than its slots, none of its rows is copied and the controls keep their
    ''' design-time text.
    ''' </summary>
    Private Sub ReportFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter1.Format
        AggiornaTotali()

        'RIEPILOGO IVA
        If F_Documenti.GrigliaIvaDocumento.RowCount <= 3 Then
            ' The loop index picks the slot directly: row 0 goes to the _1 controls, row 1 to _2
            ' and row 2 to _3. With two VAT rows the _3 slot is never written.
            For y = 0 To F_Documenti.GrigliaIvaDocumento.RowCount - 1
                If y = 0 Then
                    ' Cells are read by position (0 code, 1 rate, 2 taxable amount, 3 tax).
                    ' FormattedValue is used so the text matches what the grid shows, and the
                    ' percent or euro suffix is appended after it.
                    CodiceIva1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(0).FormattedValue
                    RigaAliquota1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(1).FormattedValue & " %"
                    RigaImponibile1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(2).FormattedValue & " €"
                    RigaImposta1_1.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(3).FormattedValue & " €"
                End If
                If y = 1 Then
                    CodiceIva1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(0).FormattedValue
                    RigaAliquota1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(1).FormattedValue & " %"
                    RigaImponibile1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(2).FormattedValue & " €"
                    RigaImposta1_2.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(3).FormattedValue & " €"
                End If
                If y = 2 Then
                    CodiceIva1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(0).FormattedValue
                    RigaAliquota1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(1).FormattedValue & " %"
                    RigaImponibile1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(2).FormattedValue & " €"
                    RigaImposta1_3.Text = F_Documenti.GrigliaIvaDocumento.Rows(y).Cells(3).FormattedValue & " €"
                End If
            Next
        End If

        'GRIGLIA SCADENZE Group1Footer
        Pagamento1.Text = F_Documenti.Pagamento.Text
        ' When DocumentoCreaDebitoCredito returns an empty string, only the "PAGAMENTO" label is
        ' set and the schedule is skipped. Each Exit Sub in this block also skips everything after
        ' it, so code added below the schedule loop will not run in these cases.
        If DocumentoCreaDebitoCredito(F_Documenti.CodiceDocumento.Text) <> "" Then 'DOCUMENTI CHE TRASFORMANO CREDITI O DEBITI
            ' With the hide option checked, the schedule is left out of the print even for
            ' documents that do have instalments.
            If F_Documenti.NascondiScadenzeInStampa.Checked = True Then
                Label11.Text = "PAGAMENTO"
                Exit Sub
            End If
            ' A single instalment dated the same day as the document counts as immediate payment.
            ' For example, a document dated 10/03 with one row dated 10/03 prints only
            ' "PAGAMENTO", while a row dated 10/04 prints the schedule.
            If F_Documenti.GrigliaScadenze.RowCount = 1 Then 'quantità righe scadenza = 1
                ' DateValue parses both texts with the current culture, so a cell that does not
                ' hold a parseable date raises an exception here.
                If DateValue(F_Documenti.DataDocumento.Text) = DateValue(F_Documenti.GrigliaScadenze.Rows(0).Cells(0).Value) Then
                    Label11.Text = "PAGAMENTO"
                    Exit Sub
                End If
            End If
        Else
            Label11.Text = "PAGAMENTO"
            Exit Sub
        End If

        ' Up to five instalments fill the slots in row order, with the date from cell 0 and the
        ' amount from cell 1. Six or more rows leave every schedule slot unfilled.
        If F_Documenti.GrigliaScadenze.RowCount <= 5 Then 'quantità righe scadenza <= 5
            For y = 0 To F_Documenti.GrigliaScadenze.RowCount - 1
                If y = 0 Then
                    DataScadenza1_1.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(0).FormattedValue
                    ImportoScadenza1_1.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(1).FormattedValue & " €"
                End If
                If y = 1 Then
                    DataScadenza1_2.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(0).FormattedValue
                    ImportoScadenza1_2.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(1).FormattedValue & " €"
                End If
                If y = 2 Then
                    DataScadenza1_3.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(0).FormattedValue
                    ImportoScadenza1_3.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(1).FormattedValue & " €"
                End If
                If y = 3 Then
                    DataScadenza1_4.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(0).FormattedValue
                    ImportoScadenza1_4.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(1).FormattedValue & " €"
                End If
                If y = 4 Then
                    DataScadenza1_5.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(0).FormattedValue
                    ImportoScadenza1_5.Text = F_Documenti.GrigliaScadenze.Rows(y).Cells(1).FormattedValue & " €"
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds the totals section as two aligned lines: the paid amount and the unpaid amount.
    ''' TextLabelTotali3 holds the two captions and TextTotali3 the two values, each pair separated
    ''' by vbNewLine, so both must keep the same line order.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        'GRIGLIA SCADENZE Sezione Totali
        Pagamento3.Text = F_Documenti.Pagamento.Text

        ' The global g_SezioneTotaliInMinuscolo only changes the case of the captions; the values
        ' are not affected.
        If g_SezioneTotaliInMinuscolo = True Then
            TextLabelTotali3.Text = "Corrispettivo pagato:" & vbNewLine & "Corrispettivo non pagato:"
            LabelTotale3.Text = "Totale:"
        Else
            TextLabelTotali3.Text = "CORRISPETTIVO PAGATO:" & vbNewLine & "CORRISPETTIVO NON PAGATO:"
            LabelTotale3.Text = "TOTALE:"
        End If

        ' The net amount is printed when it is nonzero or when the net-discount option is checked,
        ' so a net of zero with that option on prints zero. In every other case the document total
        ' is used. Or evaluates both operands.
        If ConvertiInNumero(F_Documenti.NettoDaPagare.Text) <> 0 Or F_Documenti.AbilitaScontoNettoDaPagare.Checked = True Then
            Totale3.Text = F_Documenti.NettoDaPagare.Text
        Else
            Totale3.Text = F_Documenti.TotaleDocumento.Text
        End If

        ' Matches the exact status label text of the form. Any other text leaves TextTotali3
        ' unchanged.
        Select Case F_Documenti.LabelStatoPagamento.Text
            Case "Documento Pagato"
                TextTotali3.Text = Totale3.Text & vbNewLine & "0,00 €"
            Case "Documento non Pagato"
                TextTotali3.Text = "0,00 €" & vbNewLine & Totale3.Text
            Case "Documento Pagato Parzialmente"
                ' The paid part is the sum of the green rows, and the unpaid part is the total
                ' read back from Totale3 minus that sum. For example, a total of 100,00 with green
                ' rows worth 30,00 and g_DecimaliValuta = 2 prints "30,00 €" and then "70,00 €".
                ' TrovaCorrispettivoPagato is called twice here.
                TextTotali3.Text = FormatNumber(TrovaCorrispettivoPagato(), g_DecimaliValuta) & " €" & vbNewLine & FormatNumber((ConvertiInNumero(Totale3.Text) - TrovaCorrispettivoPagato()), g_DecimaliValuta) & " €"
        End Select
    End Sub

    ''' <summary>
    ''' Returns the sum of the schedule amounts whose amount cell has a green fore colour; the
    ''' colour is the only paid marker this function reads. An empty grid gives 0.
    ''' </summary>
    Function TrovaCorrispettivoPagato() As Double
        Dim Corrispettivo As Double = 0
        For y = 0 To F_Documenti.GrigliaScadenze.RowCount - 1
            ' Color equality also compares whether the colour is a named colour. A cell coloured
            ' with FromArgb(0, 128, 0) therefore does not match Color.Green, even though the RGB
            ' values are the same.
            If F_Documenti.GrigliaScadenze.Item(1, y).Style.ForeColor = Color.Green Then
                ' The amount is taken from the displayed text and converted with
                ' ConvertiInNumeroPerDB, so it depends on the grid's display format.
                Corrispettivo = Corrispettivo + ConvertiInNumeroPerDB(F_Documenti.GrigliaScadenze.Rows(y).Cells(1).FormattedValue)
            End If
        Next
        Return Corrispettivo
    End Function

    ''' <summary>
    ''' Applies the header styling: Intestazione1_1 gets its own font, style and colour, and
    ''' Intestazione1_2 to Intestazione1_7 share the row settings. It overwrites the global
    ''' g_Comando and needs ConnessioneDB to be open with no other reader active on it.
    ''' </summary>
    Public Sub CaricaIntestazione()
        Dim MyComand As New MySqlCommand
        Dim MyReader As MySqlDataReader
        ' The query can return several rows, but only the first row read is used.
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        MyComand.CommandText = g_Comando
        MyComand.Connection = ConnessioneDB
        MyReader = MyComand.ExecuteReader()
        ' When the table has no rows, every header control keeps its designer font and colour, and
        ' the reader is still closed at the end.
        If MyReader.HasRows Then
            MyReader.Read()
            'RAGIONE SOCIALE-------------------
            Me.Intestazione1_1.Font = New Font(MyReader("FontRagioneSociale").ToString(), CType(MyReader("DimensioneCarattereRagioneSocialeInStampa"), Single), FontStyle.Bold)

            ' The two 0/1 flags choose one of four styles. For example, italic = 1 and bold = 0
            ' gives Italic. Any other flag value keeps the bold font set just above.
            If MyReader("RagioneSocialeInCorsivo") = 0 And MyReader("RagioneSocialeGrassetto") = 0 Then
                Me.Intestazione1_1.Font = New Font(MyReader("FontRagioneSociale").ToString(), CType(MyReader("DimensioneCarattereRagioneSocialeInStampa"), Single), FontStyle.Regular)
            End If
            If MyReader("RagioneSocialeInCorsivo") = 1 And MyReader("RagioneSocialeGrassetto") = 0 Then
                Me.Intestazione1_1.Font = New Font(MyReader("FontRagioneSociale").ToString(), CType(MyReader("DimensioneCarattereRagioneSocialeInStampa"), Single), FontStyle.Italic)
            End If
            If MyReader("RagioneSocialeInCorsivo") = 0 And MyReader("RagioneSocialeGrassetto") = 1 Then
                Me.Intestazione1_1.Font = New Font(MyReader("FontRagioneSociale").ToString(), CType(MyReader("DimensioneCarattereRagioneSocialeInStampa"), Single), FontStyle.Bold)
            End If
            If MyReader("RagioneSocialeInCorsivo") = 1 And MyReader("RagioneSocialeGrassetto") = 1 Then
                Me.Intestazione1_1.Font = New Font(MyReader("FontRagioneSociale").ToString(), CType(MyReader("DimensioneCarattereRagioneSocialeInStampa"), Single), FontStyle.Bold Or FontStyle.Italic)
            End If
            ' Each RGB column must hold a value from 0 to 255, or FromArgb throws.
            Intestazione1_1.ForeColor = Color.FromArgb(CType(MyReader("ColoreRagioneSocialeR"), Integer), CType(MyReader("ColoreRagioneSocialeG"), Integer), CType(MyReader("ColoreRagioneSocialeB"), Integer))

            'RIGHE-------------------
            Me.Intestazione1_2.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
            ' These plain assignments are the fallback when the row flags match none of the four
            ' combinations below.
            Me.Intestazione1_3.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
            Me.Intestazione1_4.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
            Me.Intestazione1_5.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
            Me.Intestazione1_6.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
            Me.Intestazione1_7.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)

            ' The same four-way choice as for the company name, applied to each of the six row
            ' controls.
            If MyReader("RigheInCorsivo") = 0 And MyReader("RigheGrassetto") = 0 Then
                Me.Intestazione1_2.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
                Me.Intestazione1_3.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
                Me.Intestazione1_4.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
                Me.Intestazione1_5.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
                Me.Intestazione1_6.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
                Me.Intestazione1_7.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Regular)
            End If
            If MyReader("RigheInCorsivo") = 1 And MyReader("RigheGrassetto") = 0 Then
                Me.Intestazione1_2.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Italic)
                Me.Intestazione1_3.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Italic)
                Me.Intestazione1_4.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Italic)
                Me.Intestazione1_5.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Italic)
                Me.Intestazione1_6.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Italic)
                Me.Intestazione1_7.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Italic)
            End If
            If MyReader("RigheInCorsivo") = 0 And MyReader("RigheGrassetto") = 1 Then
                Me.Intestazione1_2.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold)
                Me.Intestazione1_3.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold)
                Me.Intestazione1_4.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold)
                Me.Intestazione1_5.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold)
                Me.Intestazione1_6.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold)
                Me.Intestazione1_7.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold)
            End If
            If MyReader("RigheInCorsivo") = 1 And MyReader("RigheGrassetto") = 1 Then
                Me.Intestazione1_2.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold Or FontStyle.Italic)
                Me.Intestazione1_3.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold Or FontStyle.Italic)
                Me.Intestazione1_4.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold Or FontStyle.Italic)
                Me.Intestazione1_5.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold Or FontStyle.Italic)
                Me.Intestazione1_6.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold Or FontStyle.Italic)
                Me.Intestazione1_7.Font = New Font(MyReader("FontRighe").ToString(), CType(MyReader("DimensioneCarattereRigheInStampa"), Single), FontStyle.Bold Or FontStyle.Italic)
            End If
            ' All six row controls get one shared colour from the same three RGB columns.
            Me.Intestazione1_2.ForeColor = Color.FromArgb(CType(MyReader("ColoreRigheR"), Integer), CType(MyReader("ColoreRigheG"), Integer), CType(MyReader("ColoreRigheB"), Integer))
            Me.Intestazione1_3.ForeColor = Color.FromArgb(CType(MyReader("ColoreRigheR"), Integer), CType(MyReader("ColoreRigheG"), Integer), CType(MyReader("ColoreRigheB"), Integer))
            Me.Intestazione1_4.ForeColor = Color.FromArgb(CType(MyReader("ColoreRigheR"), Integer), CType(MyReader("ColoreRigheG"), Integer), CType(MyReader("ColoreRigheB"), Integer))
            Me.Intestazione1_5.ForeColor = Color.FromArgb(CType(MyReader("ColoreRigheR"), Integer), CType(MyReader("ColoreRigheG"), Integer), CType(MyReader("ColoreRigheB"), Integer))
            Me.Intestazione1_6.ForeColor = Color.FromArgb(CType(MyReader("ColoreRigheR"), Integer), CType(MyReader("ColoreRigheG"), Integer), CType(MyReader("ColoreRigheB"), Integer))
            Me.Intestazione1_7.ForeColor = Color.FromArgb(CType(MyReader("ColoreRigheR"), Integer), CType(MyReader("ColoreRigheG"), Integer), CType(MyReader("ColoreRigheB"), Integer))
        End If
        ' Closing the reader frees the shared connection for the next command; MySqlConnection
        ' allows only one open reader at a time.
        MyReader.Close()
    End Sub

End Class
