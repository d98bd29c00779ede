' Fills the analysis form's filter combos and its year/month comparison grid from the MySQL
' database, and links the form's selection and click events to the reload and chart routines. The
' filter combos loaded by CaricaRiferimenti and CaricaCampiGenericiAnagrafiche each start with a
' blank item, and CaricaGrigliaAnniMesiTMP treats blank text as "no filter". Clicking the toggle
' column of Griglia flips a row's check value, and that value decides which years
' CaricaGrigliaAnniMesiTMP loads. For the comparison types, the year/month grid is rebuilt before
' the chart is refreshed. Every choice of routine depends on the exact display text of Tipo.
Imports MySql.Data.MySqlClient

Partial Public Class F_Analisi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' For each checked year in Griglia, appends twelve month rows to GrigliaAnniMesi and runs two
    ''' grouped queries for that year, both limited to documents that create a credit or a debit.
    ''' Column 3 gets monthly totals of documents with DocumentoDaTerzi = 0, dated by DataDocumento.
    ''' Column 4 gets those with DocumentoDaTerzi = 1, dated by DataRiferimento. Column 5 holds
    ''' column 3 minus column 4. Result rows are matched to grid rows by year label and month name,
    ''' so the label formats written here and compared below must stay identical.
    ''' </summary>
    Public Sub CaricaGrigliaAnniMesiTMP()
        On Error Resume Next

        Dim Com As New MySqlCommand
        Dim Riga As Integer
        Dim x, I, Mese As Integer
        Dim Sql As String
        Dim SoloImponibile As String

        ' The label text selects which signed total is summed; any text other than exactly
        ' "Imponibile" sums the displayed-total column instead.
        If LabelImponibileIvato.Text = "Imponibile" Then
            SoloImponibile = "sum(TabellaDocumenti.TotaleImponibileConSegno)"
        Else
            SoloImponibile = "sum(TabellaDocumenti.TotaleDaVisualizzareInCercaDocumentiConSegno)"
        End If

        For x = 0 To Griglia.RowCount - 1
            ' Only rows whose column 0 value is 1, as toggled by Griglia_Click, are loaded.
            If Griglia.Rows(x).Cells(0).Value = 1 Then
                ' Takes four characters starting at the third position of the formatted year cell;
                ' for a text such as "< 2021 >" this gives 2021, and Val returns 0 when no digits
                ' are found there.
                Riga = Val(Mid(Griglia.Rows(x).Cells(1).FormattedValue, 3, 4))
                For Mese = 1 To 12
                    'Aggiungo i mesi alla griglia del mese
                    GrigliaAnniMesi.Rows.Add()
                    ' Each new month row is marked checked and labeled "< year >" plus the month
                    ' name; these two labels are the keys the reader loops below compare against.
                    GrigliaAnniMesi.Rows(GrigliaAnniMesi.RowCount - 1).Cells(0).Value = 1
                    GrigliaAnniMesi.Rows(GrigliaAnniMesi.RowCount - 1).Cells(1).Value = "< " & Riga & " >"
                    GrigliaAnniMesi.Rows(GrigliaAnniMesi.RowCount - 1).Cells(2).Value = ConvertiMeseInStringa(Mese)
                Next
                'Carico i Documenti per Data Evasione
                Com.Parameters.Clear()
                ' Grouping by year and month returns one row per month that has documents;
                ' MIN(DataDocumento) only carries that group's year and month back to the client.
                Sql = "Select MIN(DataDocumento) as Data, " & SoloImponibile & " as SommaTotale From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " & _
                      "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and Year(DataDocumento) = " & Riga & " "

                ' Each non-blank filter combo adds an equality condition on the matching
                ' anagrafica field as a named parameter; blank text, the first item loaded by
                ' CaricaCampiGenericiAnagrafiche, adds no condition.
                If Campo1Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo1 = @Campo1 " : Com.Parameters.AddWithValue("@Campo1", Campo1Anagrafiche.Text)
                If Campo2Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo2 = @Campo2 " : Com.Parameters.AddWithValue("@Campo2", Campo2Anagrafiche.Text)
                If Campo3Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo3 = @Campo3 " : Com.Parameters.AddWithValue("@Campo3", Campo3Anagrafiche.Text)
                If Campo4Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo4 = @Campo4 " : Com.Parameters.AddWithValue("@Campo4", Campo4Anagrafiche.Text)
                If Campo5Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo5 = @Campo5 " : Com.Parameters.AddWithValue("@Campo5", Campo5Anagrafiche.Text)
                If Campo6Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo6 = @Campo6 " : Com.Parameters.AddWithValue("@Campo6", Campo6Anagrafiche.Text)
                If Campo7Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo7 = @Campo7 " : Com.Parameters.AddWithValue("@Campo7", Campo7Anagrafiche.Text)
                If Campo8Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo8 = @Campo8 " : Com.Parameters.AddWithValue("@Campo8", Campo8Anagrafiche.Text)
                If Campo9Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo9 = @Campo9 " : Com.Parameters.AddWithValue("@Campo9", Campo9Anagrafiche.Text)

                ' Val yields 0 for blank or non-numeric text, so the index filter applies only to
                ' a positive number, which is concatenated into the SQL rather than passed as a
                ' parameter.
                If Val(IndiceAnagrafica.Text) > 0 Then Sql = Sql & " and IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
                If ComboRiferimentoDocumento.Text <> "" Then Sql = Sql & " and ComboRiferimentoDocumento = @Riferimento " : Com.Parameters.AddWithValue("@Riferimento", ComboRiferimentoDocumento.Text)

                Sql = Sql & " GROUP BY Year(DataDocumento), Month(DataDocumento) ORDER BY Year(DataDocumento), Month(DataDocumento)"
                Com.CommandText = Sql
                Com.Connection = ConnessioneDB

                Dim Dr As MySqlDataReader
                Dr = Com.ExecuteReader()
                If Dr.HasRows() Then
                    Do While Dr.Read()
                        ' On Error GoTo 0 at the end of each pass switches off the handler set at
                        ' the top of the method, so it is switched back on for every row read;
                        ' once a row has been read, the statements after the loop raise errors to
                        ' the caller.
                        On Error Resume Next
                        For I = 0 To GrigliaAnniMesi.RowCount - 1
                            If IsDBNull(Dr("Data")) = False Then
                                ' A group dated 2021-03-05 fills the row labeled "< 2021 >" whose
                                ' month text equals ConvertiMeseInStringa(3).
                                If GrigliaAnniMesi.Rows(I).Cells(1).FormattedValue = "< " & DateValue(Dr("Data")).Year & " >" And GrigliaAnniMesi.Rows(I).Cells(2).FormattedValue = ConvertiMeseInStringa(DateValue(Dr("Data")).Month) Then
                                    If IsDBNull(Dr("SommaTotale")) = False Then
                                        ' Math.Abs drops the sign of the signed sum, so both
                                        ' columns show positive amounts, formatted with
                                        ' g_DecimaliValuta decimals and a euro sign.
                                        GrigliaAnniMesi.Rows(I).Cells(3).Value = FormatNumber(Math.Abs(Dr("SommaTotale")), g_DecimaliValuta) & " €"
                                    End If
                                End If
                            Else
                                GrigliaAnniMesi.Rows(I).Cells(3).Value = FormatNumber(ConvertiInNumeroPerDB("0"), g_DecimaliValuta) & " €"
                            End If
                        Next
                        On Error GoTo 0
                    Loop
                End If
                ' The reader is closed before the command runs again on the same connection,
                ' because MySQL allows only one open reader per connection.
                Dr.Close()
                'Carico i Documenti per Data Riferimento
                Com.Parameters.Clear()
                ' Same query shape as above, but for documents with DocumentoDaTerzi = 1, grouped
                ' and filtered by DataRiferimento; its results go to column 4.
                Sql = "Select MIN(DataRiferimento) as Data, " & SoloImponibile & " as SommaTotale From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " & _
                      "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and Year(DataRiferimento) = " & Riga & " "

                ' These filters repeat those of the first query, so both columns cover the same
                ' anagrafiche and the same reference.
                If Campo1Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo1 = @Campo1 " : Com.Parameters.AddWithValue("@Campo1", Campo1Anagrafiche.Text)
                If Campo2Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo2 = @Campo2 " : Com.Parameters.AddWithValue("@Campo2", Campo2Anagrafiche.Text)
                If Campo3Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo3 = @Campo3 " : Com.Parameters.AddWithValue("@Campo3", Campo3Anagrafiche.Text)
                If Campo4Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo4 = @Campo4 " : Com.Parameters.AddWithValue("@Campo4", Campo4Anagrafiche.Text)
                If Campo5Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo5 = @Campo5 " : Com.Parameters.AddWithValue("@Campo5", Campo5Anagrafiche.Text)
                If Campo6Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo6 = @Campo6 " : Com.Parameters.AddWithValue("@Campo6", Campo6Anagrafiche.Text)
                If Campo7Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo7 = @Campo7 " : Com.Parameters.AddWithValue("@Campo7", Campo7Anagrafiche.Text)
                If Campo8Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo8 = @Campo8 " : Com.Parameters.AddWithValue("@Campo8", Campo8Anagrafiche.Text)
                If Campo9Anagrafiche.Text <> "" Then Sql = Sql & " and TabellaAnagrafiche.Campo9 = @Campo9 " : Com.Parameters.AddWithValue("@Campo9", Campo9Anagrafiche.Text)

                If Val(IndiceAnagrafica.Text) > 0 Then Sql = Sql & " and IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
                If ComboRiferimentoDocumento.Text <> "" Then Sql = Sql & " and ComboRiferimentoDocumento = @Riferimento " : Com.Parameters.AddWithValue("@Riferimento", ComboRiferimentoDocumento.Text)

                Sql = Sql & " GROUP BY Year(DataRiferimento), Month(DataRiferimento) ORDER BY Year(DataRiferimento), Month(DataRiferimento)"
                Com.CommandText = Sql
                Com.Connection = ConnessioneDB

                Dr = Com.ExecuteReader()
                If Dr.HasRows() Then
                    Do While Dr.Read()
                        On Error Resume Next
                        For I = 0 To GrigliaAnniMesi.RowCount - 1
                            If IsDBNull(Dr("Data")) = False Then
                                If GrigliaAnniMesi.Rows(I).Cells(1).FormattedValue = "< " & DateValue(Dr("Data")).Year & " >" And GrigliaAnniMesi.Rows(I).Cells(2).FormattedValue = ConvertiMeseInStringa(DateValue(Dr("Data")).Month) Then
                                    If IsDBNull(Dr("SommaTotale")) = False Then
                                        GrigliaAnniMesi.Rows(I).Cells(4).Value = FormatNumber(Math.Abs(Dr("SommaTotale")), g_DecimaliValuta) & " €"
                                    End If
                                End If
                            Else
                                GrigliaAnniMesi.Rows(I).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB("0"), g_DecimaliValuta) & " €"
                            End If
                        Next
                        On Error GoTo 0
                    Loop
                End If
                Dr.Close()

                ' Column 5 is recomputed for every grid row, including the rows of years handled
                ' earlier, from the displayed amounts of columns 3 and 4 converted back to
                ' numbers; for example, 1200 and 450 give 750.
                For I = 0 To GrigliaAnniMesi.RowCount - 1
                    GrigliaAnniMesi.Rows(I).Cells(5).Value = FormatNumber((ConvertiInNumeroPerDB(GrigliaAnniMesi.Rows(I).Cells(3).FormattedValue) - ConvertiInNumeroPerDB(GrigliaAnniMesi.Rows(I).Cells(4).FormattedValue)), g_DecimaliValuta) & " €"
                Next
            End If
        Next
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Rebuilds the reference filter list from the distinct ComboRiferimentoDocumento values of
    ''' documents with Indice &gt; 0, in sorted order, after a blank first item that means no
    ''' reference filter.
    ''' </summary>
    Public Sub CaricaRiferimenti()
        On Error Resume Next
        Dim Com As New MySqlCommand

        ' The text is cleared along with the items, so no old reference stays in the combo as an
        ' active filter.
        ComboRiferimentoDocumento.Text = ""
        ComboRiferimentoDocumento.Items.Clear()
        ComboRiferimentoDocumento.Items.Add("")

        ' Grouping by the column itself makes MIN return each distinct value once; the query
        ' passes through the shared g_Comando string.
        g_Comando = " select MIN(ComboRiferimentoDocumento) as PrimoComboRiferimentoDocumento from TabellaDocumenti where Indice > 0 group by ComboRiferimentoDocumento ORDER by ComboRiferimentoDocumento "

        Com.CommandText = g_Comando
        Com.Connection = ConnessioneDB

        Dim Dr As MySqlDataReader
        Dr = Com.ExecuteReader()
        If Dr.HasRows() Then
            Do While Dr.Read()
                ' Null and empty values are skipped because the blank item added above already
                ' stands for no filter.
                If (IsDBNull(Dr("PrimoComboRiferimentoDocumento")) = False) AndAlso Dr("PrimoComboRiferimentoDocumento") <> "" Then
                    ComboRiferimentoDocumento.Items.Add(Dr("PrimoComboRiferimentoDocumento"))
                End If
            Loop
        End If
        Dr.Close()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Loads the nine generic anagrafica combos from the TabellaDatiCombo rows whose
    ''' RiferimentoCombo names one of them, each after a blank item. Ordering by RiferimentoCombo
    ''' and then NumeroRiga keeps each combo's entries in NumeroRiga order. There is no error
    ''' handler, so a database error reaches the caller. Items are appended without clearing, so a
    ''' second call adds the blank item and the descriptions again.
    ''' </summary>
    Public Sub CaricaCampiGenericiAnagrafiche()
        Dim Com As New MySqlCommand

        Campo1Anagrafiche.Items.Add("")
        Campo2Anagrafiche.Items.Add("")
        Campo3Anagrafiche.Items.Add("")
        Campo4Anagrafiche.Items.Add("")
        Campo5Anagrafiche.Items.Add("")
        Campo6Anagrafiche.Items.Add("")
        Campo7Anagrafiche.Items.Add("")
        Campo8Anagrafiche.Items.Add("")
        Campo9Anagrafiche.Items.Add("")
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Anagrafica' or RiferimentoCombo = 'Campo2_Anagrafica' or RiferimentoCombo = 'Campo3_Anagrafica' or RiferimentoCombo = 'Campo4_Anagrafica' or RiferimentoCombo = 'Campo5_Anagrafica' or RiferimentoCombo = 'Campo6_Anagrafica' or RiferimentoCombo = 'Campo7_Anagrafica' or RiferimentoCombo = 'Campo8_Anagrafica' or RiferimentoCombo = 'Campo9_Anagrafica' ORDER BY RiferimentoCombo, NumeroRiga"
        Com.CommandText = g_Comando
        Com.Connection = ConnessioneDB

        Dim Dr As MySqlDataReader
        Dr = Com.ExecuteReader()
        If Dr.HasRows() Then
            Do While Dr.Read()
                ' Sends each row's Descrizione to the combo named by its RiferimentoCombo key;
                ' these keys must match the literal values in the WHERE clause.
                Select Case Dr("RiferimentoCombo")
                    Case "Campo1_Anagrafica" : Campo1Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo2_Anagrafica" : Campo2Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo3_Anagrafica" : Campo3Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo4_Anagrafica" : Campo4Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo5_Anagrafica" : Campo5Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo6_Anagrafica" : Campo6Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo7_Anagrafica" : Campo7Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo8_Anagrafica" : Campo8Anagrafiche.Items.Add(Dr("Descrizione"))
                    Case "Campo9_Anagrafica" : Campo9Anagrafiche.Items.Add(Dr("Descrizione"))
                End Select
            Loop
        End If
        Dr.Close()

    End Sub

    ''' <summary>
    ''' Changing the analysis type reloads the main grid through CaricaGriglia.
    ''' </summary>
    Private Sub Tipo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Tipo.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    ''' <summary>
    ''' Changing the year also reloads the main grid through CaricaGriglia.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Anno.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    ''' <summary>
    ''' Column 0 works as a check toggle: clicking a cell in it flips the row between 1 and 0, the
    ''' value CaricaGrigliaAnniMesiTMP tests to choose which years to load. Every click then
    ''' refreshes the views built from the grid.
    ''' </summary>
    Private Sub Griglia_Click(sender As System.Object, e As System.EventArgs) Handles Griglia.Click
        If Griglia.CurrentCellAddress.X = 0 Then
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).Value = 1 Then
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).Value = 0
            Else
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(0).Value = 1
            End If
        End If

        ' For the two comparison types, DimensionaGrigliaAnniMesi runs first and
        ' CaricaGrigliaAnniMesiTMP then appends twelve rows per checked year; the chart refresh
        ' comes after, once the grid holds the new values.
        If Tipo.Text = "Confronto anni/mesi (Vendite)" Or Tipo.Text = "Confronto anni/mesi (Acquisti)" Then
            DimensionaGrigliaAnniMesi()
            CaricaGrigliaAnniMesiTMP()
        End If
        AggiornaGrafico()

        ' Totals are recalculated only for the three plain types, matched by exact Tipo text.
        If Tipo.Text = "Vendite" Or Tipo.Text = "Acquisti" Or Tipo.Text = "Flussi" Then
            CalcolaTotaleGriglia()
        End If

        ' Clearing the selection removes the highlight left by the click.
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_CellMouseLeave(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' The hand cursor over column 0 marks the toggle column handled in Griglia_Click;
    ''' CellMouseLeave restores the default cursor.
    ''' </summary>
    Private Sub Griglia_CellMouseMove(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        If e.ColumnIndex = 0 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Chooses the chart routine by the same two comparison strings tested in Griglia_Click, and
    ''' adds the title after either routine.
    ''' </summary>
    Sub AggiornaGrafico()
        If Tipo.Text = "Confronto anni/mesi (Vendite)" Or Tipo.Text = "Confronto anni/mesi (Acquisti)" Then
            AggiornaGraficoConfrontoAnniMesi()
        Else
            AggiornaGraficoNormale()
        End If

        InserisciTitolo()
    End Sub

End Class
