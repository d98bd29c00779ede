' Builds and totals a monthly analysis grid on the form for the year typed in Anno.
' CaricaGrigliaNormale appends twelve month rows and runs two grouped MySQL queries over
' ConnessioneDB: one for documents issued and one for documents received from third parties. It
' writes their monthly sums into columns 3 and 4, derives column 5 as their difference and shows
' the column that matches Tipo. CalcolaTotaleGriglia reads those formatted cells back and adds up
' the column for Tipo, so the grid has to be loaded before the total means anything.
Imports MySql.Data.MySqlClient

Partial Public Class F_Analisi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sums column 3 for Vendite, 4 for Acquisti or 5 for Flussi over rows whose first cell holds
    ''' 1. ConvertiInNumero turns each formatted currency string back into a number, so rows showing
    ''' 100,00 € and 50,00 € total 150,00 €.
    ''' </summary>
    Public Sub CalcolaTotaleGriglia()
        Dim TotaleColonna As Double

        ' Cleared first so that any other Tipo, including "Vendite e Acquisti", leaves the total
        ' empty instead of showing a stale value.
        TotaleGriglia.Text = ""

        If Tipo.Text <> "Vendite" And Tipo.Text <> "Acquisti" And Tipo.Text <> "Flussi" Then
            Exit Sub
        End If

        For Ciclo = 0 To Griglia.RowCount - 1
            ' Only rows flagged with 1 in the first column count, and CaricaGrigliaNormale sets
            ' that flag on every month row it adds.
            If Griglia.Rows(Ciclo).Cells(0).Value = 1 Then
                Select Case Tipo.Text
                    Case "Vendite"
                        TotaleColonna = TotaleColonna + ConvertiInNumero(Griglia.Rows(Ciclo).Cells(3).FormattedValue)
                    Case "Acquisti"
                        TotaleColonna = TotaleColonna + ConvertiInNumero(Griglia.Rows(Ciclo).Cells(4).FormattedValue)
                    Case "Flussi"
                        TotaleColonna = TotaleColonna + ConvertiInNumero(Griglia.Rows(Ciclo).Cells(5).FormattedValue)
                End Select
            End If
        Next

        ' Formatted like the grid cells, with g_DecimaliValuta decimals and a euro suffix.
        TotaleGriglia.Text = FormatNumber(TotaleColonna, g_DecimaliValuta) & " €"
    End Sub

    ''' <summary>
    ''' Appends twelve month rows to whatever Griglia already holds and fills them from two grouped
    ''' queries that share one command object.
    ''' </summary>
    Public Sub CaricaGrigliaNormale()
        Dim ComandoSql As New MySqlCommand
        Dim Ciclo As Integer
        Dim StringaSQL As String
        Dim TabRec As MySqlDataReader
        Dim Stringa As String

        ' The label text picks which signed document total both queries sum.
        If LabelImponibileIvato.Text = "Imponibile" Then
            Stringa = "sum(TabellaDocumenti.TotaleImponibileConSegno)"
        Else
            Stringa = "sum(TabellaDocumenti.TotaleDaVisualizzareInCercaDocumentiConSegno)"
        End If

        For Ciclo = 1 To 12
            Griglia.Rows.Add()
            'indico il mese a cui mi riferisco
            Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = 1
            ' The year is stored as "< yyyy >". Both result loops later read characters 3 to 6 of
            ' this text to find the row for a result.
            Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = "< " & Anno.Text & " >"
            Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = ConvertiMeseInStringa(Ciclo)
        Next

        'Carico i documenti emessi
        StringaSQL = "Select MIN(DataDocumento) as Data, " & Stringa & " as SommaTotale From " &
                    "(TabellaDocumenti " &
                    "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " &
                    "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " &
                    "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "
        ' Each filter adds its placeholder only when its box is filled, but all ten parameters are
        ' added further down either way. Placeholders that are left out of the text are simply not
        ' referenced.
        If Campo1Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo1 = @Campo1 "
        If Campo2Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo2 = @Campo2 "
        If Campo3Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo3 = @Campo3 "
        If Campo4Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo4 = @Campo4 "
        If Campo5Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo5 = @Campo5 "
        If Campo6Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo6 = @Campo6 "
        If Campo7Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo7 = @Campo7 "
        If Campo8Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo8 = @Campo8 "
        If Campo9Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo9 = @Campo9 "
        ' Year and IndiceAnagrafica are concatenated as numbers through Val, so empty or
        ' non-numeric text gives 0 and drops that filter.
        If Val(Anno.Text) > 0 Then StringaSQL = StringaSQL & " and Year(DataDocumento) = " & Val(Anno.Text) & " "
        If Val(IndiceAnagrafica.Text) > 0 Then StringaSQL = StringaSQL & " and IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
        If ComboRiferimentoDocumento.Text <> "" Then StringaSQL = StringaSQL & " and ComboRiferimentoDocumento = @RiferimentoDocumento "
        ' Grouping by year and month returns one row per month that has documents.
        ' MIN(DataDocumento) supplies a date inside that month, which is used only to locate its
        ' grid row.
        StringaSQL = StringaSQL & " GROUP BY Year(DataDocumento), Month(DataDocumento) ORDER BY Year(DataDocumento), Month(DataDocumento)"

        ComandoSql.CommandText = StringaSQL
        ComandoSql.Connection = ConnessioneDB
        ComandoSql.Parameters.AddWithValue("@Campo1", Campo1Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo2", Campo2Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo3", Campo3Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo4", Campo4Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo5", Campo5Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo6", Campo6Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo7", Campo7Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo8", Campo8Anagrafiche.Text)
        ComandoSql.Parameters.AddWithValue("@Campo9", Campo9Anagrafiche.Text)
        ' These parameters stay on ComandoSql and also serve the second query, which uses the same
        ' names.
        ComandoSql.Parameters.AddWithValue("@RiferimentoDocumento", ComboRiferimentoDocumento.Text)

        TabRec = ComandoSql.ExecuteReader()

        If TabRec.HasRows = True Then
            Do While TabRec.Read = True
                For Ciclo = 0 To Griglia.RowCount - 1
                    ' With Anno "2024", cell 1 reads "< 2024 >" and Mid(...,3,4) gives "2024". The
                    ' month matches when the first three letters of the month names agree, and
                    ' Exit For stops at the first matching row.
                    If Val(Mid(Griglia.Rows(Ciclo).Cells(1).FormattedValue, 3, 4)) = Val(DateValue(TabRec!Data).Year) Then
                        If Mid(Griglia.Rows(Ciclo).Cells(2).FormattedValue, 1, 3) = Mid(ConvertiMeseInStringa(DateValue(TabRec!Data).Month), 1, 3) Then
                            ' A month whose sum is null leaves column 3 as it is. The formatting
                            ' pass further down then rewrites it.
                            If Not IsDBNull(TabRec!SommaTotale) Then
                                Griglia.Rows(Ciclo).Cells(3).Value = FormatNumber(TabRec!SommaTotale, g_DecimaliValuta) & " €"
                            End If

                            Exit For
                        End If
                    End If
                Next
            Loop
        End If

        ' Closed before the command runs again, because the connection serves one open reader at a
        ' time.
        TabRec.Close()

        'Carico i documenti ricevuti
        StringaSQL = "Select MIN(DataRiferimento) as Data, " & Stringa & " as SommaTotale From " &
                     "(TabellaDocumenti " &
                     "INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " &
                     "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " &
                     "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1)"
        If Campo1Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo1 = @Campo1 "
        If Campo2Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo2 = @Campo2 "
        If Campo3Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo3 = @Campo3 "
        If Campo4Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo4 = @Campo4 "
        If Campo5Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo5 = @Campo5 "
        If Campo6Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo6 = @Campo6 "
        If Campo7Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo7 = @Campo7 "
        If Campo8Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo8 = @Campo8 "
        If Campo9Anagrafiche.Text <> "" Then StringaSQL = StringaSQL & " and TabellaAnagrafiche.Campo9 = @Campo9 "
        ' Received documents are filtered and grouped by DataRiferimento instead of DataDocumento.
        If Val(Anno.Text) > 0 Then StringaSQL = StringaSQL & " and Year(DataRiferimento) = " & Val(Anno.Text) & " "
        If Val(IndiceAnagrafica.Text) > 0 Then StringaSQL = StringaSQL & " and IndiceAnagrafica = " & Val(IndiceAnagrafica.Text) & " "
        If ComboRiferimentoDocumento.Text <> "" Then StringaSQL = StringaSQL & " and ComboRiferimentoDocumento = @RiferimentoDocumento "
        StringaSQL = StringaSQL & " GROUP BY Year(DataRiferimento), Month(DataRiferimento) ORDER BY Year(DataRiferimento), Month(DataRiferimento)"

        ' Only the text changes, and the parameter collection filled for the first query still
        ' applies.
        ComandoSql.CommandText = StringaSQL
        ComandoSql.Connection = ConnessioneDB

        TabRec = ComandoSql.ExecuteReader()
        Ciclo = 0

        If TabRec.HasRows = True Then
            Do While TabRec.Read = True
                For Ciclo = 0 To Griglia.RowCount - 1
                    ' Unlike the first loop, this one skips result rows whose date is null.
                    If Not IsDBNull(TabRec("Data")) Then
                        If Val(Mid(Griglia.Rows(Ciclo).Cells(1).FormattedValue, 3, 4)) = Val(DateValue(TabRec!Data).Year) Then
                            If Mid(Griglia.Rows(Ciclo).Cells(2).FormattedValue, 1, 3) = Mid(ConvertiMeseInStringa(DateValue(TabRec!Data).Month), 1, 3) Then
                                If Not IsDBNull(TabRec!SommaTotale) Then
                                    ' Math.Abs stores received amounts as positive, so column 5
                                    ' comes out as issued minus received whatever sign the sum
                                    ' carries.
                                    Griglia.Rows(Ciclo).Cells(4).Value = FormatNumber(Math.Abs(TabRec!SommaTotale), g_DecimaliValuta) & " €"
                                End If

                                Exit For
                            End If
                        End If
                    End If
                Next
            Loop
        End If

        TabRec.Close()

        ' Rewrites columns 3 and 4 of every row in one format, passing cells the queries did not
        ' fill through ConvertiInNumeroPerDB as well. It then sets column 5 to column 3 minus
        ' column 4, for example 1.200,00 € issued and 450,00 € received give 750,00 €.
        For Ciclo = 0 To Griglia.RowCount - 1
            Griglia.Rows(Ciclo).Cells(3).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(Ciclo).Cells(3).FormattedValue), g_DecimaliValuta) & " €"
            Griglia.Rows(Ciclo).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(Ciclo).Cells(4).FormattedValue), g_DecimaliValuta) & " €"
            Griglia.Rows(Ciclo).Cells(5).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(Ciclo).Cells(3).FormattedValue) - ConvertiInNumeroPerDB(Griglia.Rows(Ciclo).Cells(4).FormattedValue), g_DecimaliValuta) & " €"

            ' Amounts are shown in bold when their formatted text differs from the literal "0,00
            ' €". The result therefore depends on the formatted output matching that exact string.
            If Griglia.Rows(Ciclo).Cells(3).FormattedValue <> "0,00 €" Then
                Griglia(3, Ciclo).Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
            Else
                Griglia(3, Ciclo).Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)
            End If

            If Griglia.Rows(Ciclo).Cells(4).FormattedValue <> "0,00 €" Then
                Griglia(4, Ciclo).Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
            Else
                Griglia(4, Ciclo).Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)
            End If

            If Griglia.Rows(Ciclo).Cells(5).FormattedValue <> "0,00 €" Then
                Griglia(5, Ciclo).Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Bold)
            Else
                Griglia(5, Ciclo).Style.Font = New System.Drawing.Font("Arial", 9, System.Drawing.FontStyle.Regular)
            End If
        Next

        ' Only the column for the chosen Tipo stays visible. "Vendite e Acquisti" hides all three
        ' amount columns, and any other value leaves their visibility unchanged.
        Select Case Tipo.Text
            Case "Vendite"
                Griglia.Columns(3).Visible = True
                Griglia.Columns(4).Visible = False
                Griglia.Columns(5).Visible = False
            Case "Acquisti"
                Griglia.Columns(3).Visible = False
                Griglia.Columns(4).Visible = True
                Griglia.Columns(5).Visible = False
            Case "Flussi"
                Griglia.Columns(3).Visible = False
                Griglia.Columns(4).Visible = False
                Griglia.Columns(5).Visible = True
            Case "Vendite e Acquisti"
                Griglia.Columns(3).Visible = False
                Griglia.Columns(4).Visible = False
                Griglia.Columns(5).Visible = False
        End Select
    End Sub

End Class
