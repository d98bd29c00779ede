' Builds a year-by-year comparison of document totals from MySQL into the form's Griglia. Both
' routines first run one grouped query that adds one grid row per calendar year found, writing the
' year as text like "< 2023 >" in the second cell. CaricaGrigliaConfrontoAnni then reads that text
' back and runs two more queries for each row, one for issued and one for received documents, and
' writes their totals and their difference. CaricaGrigliaConfrontoAnniMesi instead passes the year
' rows to CaricaGrigliaAnniMesiTMP. Every query uses the same summed column, chosen by
' LabelImponibileIvato, and the same filters read from the form's Campo1Anagrafiche to
' Campo9Anagrafiche, IndiceAnagrafica and ComboRiferimentoDocumento controls.
Imports MySql.Data.MySqlClient

Partial Public Class F_Analisi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds one row per year to Griglia and fills cells 3, 4 and 5 of every grid row with the
    ''' issued total, the received total and the difference between them. It then hides columns 2 to
    ''' 5.
    ''' </summary>
    Public Sub CaricaGrigliaConfrontoAnni()

        ' From here on, a statement that fails is skipped and execution moves to the next
        ' statement. A failed query or an unreadable date therefore leaves cells unset instead of
        ' stopping the routine.
        On Error Resume Next


        ' One command object serves the year query and both per-row queries. Its parameter list is
        ' cleared before each query, so bindings from the previous query are not carried into the
        ' next one.
        Dim Comando As New MySqlCommand
        Dim Condizione As String
        ' Holds the year parsed from the current grid row. It is separate from the form control
        ' Me.Anno, whose value only decides whether a year filter is added.
        Dim Anno As Integer
        Dim NumeroRiga As Integer

        Dim StringaSelect As String

        ' The label text chooses the summed column. "Imponibile" selects the signed taxable total,
        ' and any other text selects the signed displayed total. StringaSelect is reused by every
        ' query in this method.
        If Me.LabelImponibileIvato.Text = "Imponibile" Then
            StringaSelect = "sum(TabellaDocumenti.TotaleImponibileConSegno)"
        Else
            StringaSelect = "sum(TabellaDocumenti.TotaleDaVisualizzareInCercaDocumentiConSegno)"
        End If

        'PRELEVO GRUPPO DI DATE DOCUMENTO
        Condizione = "Select MIN(DataDocumento) as Data, " & StringaSelect & " as SommaTotale " _
                       & "From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " _
                       & "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " _
                       & "WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) "

        ' Only documents whose parameters have CreaCredito or CreaDebito set are counted. Each
        ' filter below adds an AND clause to that condition.
        Comando.Parameters.Clear()
        ' Each non-empty Campo box adds an equality test on the matching TabellaAnagrafiche
        ' column, bound as a parameter. When such a filter is active, documents with no matching
        ' anagrafica fall out, because their joined columns are NULL. Empty boxes add no clause.
        If Me.Campo1Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo1 = @Campo1 "
            Comando.Parameters.AddWithValue("@Campo1", Me.Campo1Anagrafiche.Text)
        End If
        If Me.Campo2Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo2 = @Campo2 "
            Comando.Parameters.AddWithValue("@Campo2", Me.Campo2Anagrafiche.Text)
        End If
        If Me.Campo3Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo3 = @Campo3 "
            Comando.Parameters.AddWithValue("@Campo3", Me.Campo3Anagrafiche.Text)
        End If
        If Me.Campo4Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo4 = @Campo4 "
            Comando.Parameters.AddWithValue("@Campo4", Me.Campo4Anagrafiche.Text)
        End If
        If Me.Campo5Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo5 = @Campo5 "
            Comando.Parameters.AddWithValue("@Campo5", Me.Campo5Anagrafiche.Text)
        End If
        If Me.Campo6Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo6 = @Campo6 "
            Comando.Parameters.AddWithValue("@Campo6", Me.Campo6Anagrafiche.Text)
        End If
        If Me.Campo7Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo7 = @Campo7 "
            Comando.Parameters.AddWithValue("@Campo7", Me.Campo7Anagrafiche.Text)
        End If
        If Me.Campo8Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo8 = @Campo8 "
            Comando.Parameters.AddWithValue("@Campo8", Me.Campo8Anagrafiche.Text)
        End If
        If Me.Campo9Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo9 = @Campo9 "
            Comando.Parameters.AddWithValue("@Campo9", Me.Campo9Anagrafiche.Text)
        End If
        ' The index is written into the SQL as the number returned by Val, not bound as a
        ' parameter. Val reads leading digits, so "12abc" gives 12. Empty text, plain text or zero
        ' leave the filter off.
        If Val(Me.IndiceAnagrafica.Text) > 0 Then
            Condizione = Condizione & " and IndiceAnagrafica = " & Val(Me.IndiceAnagrafica.Text) & " "
        End If
        ' The reference combo filter is bound as a parameter. It compares against the unqualified
        ' ComboRiferimentoDocumento column.
        If Me.ComboRiferimentoDocumento.Text <> "" Then
            Condizione = Condizione & " and ComboRiferimentoDocumento = @RiferimentoDocumento "
            Comando.Parameters.AddWithValue("@RiferimentoDocumento", Me.ComboRiferimentoDocumento.Text)
        End If
        ' Grouping by year gives one result row for each calendar year that has at least one
        ' matching document, in ascending order. MIN(DataDocumento) is only a date inside that
        ' year and is used just to extract the year.
        Condizione = Condizione & " GROUP BY Year(DataDocumento) ORDER BY Year(DataDocumento)"

        Comando.CommandText = Condizione
        Comando.Connection = ConnessioneDB
        Dim LetturaDati As MySqlDataReader = Comando.ExecuteReader()

        ' For every year read, a new row is appended with 1 in cell 0 and the year text in cell 1.
        ' For example, a Data of 15/03/2023 produces "< 2023 >".
        If LetturaDati.HasRows Then
            While LetturaDati.Read
                Me.Griglia.Rows.Add()
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = 1
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = "< " & DateValue(LetturaDati.Item("Data")).Year & " >"
            End While
        End If
        ' The reader must be closed before the next ExecuteReader. A MySQL connection allows only
        ' one open reader at a time.
        LetturaDati.Close()

        'RIEMPIO LA GRIGLIA

        For NumeroRiga = 0 To Me.Griglia.RowCount - 1

            ' Mid takes four characters starting at position 3 of the text written earlier: "<
            ' 2023 >" gives "2023", and Val turns it into 2023. If the format of cell 1 changes,
            ' this parsing must change with it.
            Anno = Val(Mid(Griglia.Rows(NumeroRiga).Cells(1).FormattedValue, 3, 4))

            'DOCUMENTI EMESSI
            Condizione = "Select MIN(DataDocumento) as Data, " & StringaSelect & " as SommaTotale " _
                       & "From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " _
                       & "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " _
                       & "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 0 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1)"

            ' Issued documents: the query keeps parameters with DocumentoDaTerzi = 0 and groups by
            ' DataDocumento. The filters are rebuilt in the same order as in the year query.
            Comando.Parameters.Clear()
            If Me.Campo1Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo1 = @Campo1 "
                Comando.Parameters.AddWithValue("@Campo1", Me.Campo1Anagrafiche.Text)
            End If
            If Me.Campo2Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo2 = @Campo2 "
                Comando.Parameters.AddWithValue("@Campo2", Me.Campo2Anagrafiche.Text)
            End If
            If Me.Campo3Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo3 = @Campo3 "
                Comando.Parameters.AddWithValue("@Campo3", Me.Campo3Anagrafiche.Text)
            End If
            If Me.Campo4Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo4 = @Campo4 "
                Comando.Parameters.AddWithValue("@Campo4", Me.Campo4Anagrafiche.Text)
            End If
            If Me.Campo5Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo5 = @Campo5 "
                Comando.Parameters.AddWithValue("@Campo5", Me.Campo5Anagrafiche.Text)
            End If
            If Me.Campo6Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo6 = @Campo6 "
                Comando.Parameters.AddWithValue("@Campo6", Me.Campo6Anagrafiche.Text)
            End If
            If Me.Campo7Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo7 = @Campo7 "
                Comando.Parameters.AddWithValue("@Campo7", Me.Campo7Anagrafiche.Text)
            End If
            If Me.Campo8Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo8 = @Campo8 "
                Comando.Parameters.AddWithValue("@Campo8", Me.Campo8Anagrafiche.Text)
            End If
            If Me.Campo9Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo9 = @Campo9 "
                Comando.Parameters.AddWithValue("@Campo9", Me.Campo9Anagrafiche.Text)
            End If
            ' The year filter is added only when the form's Anno control holds a positive number.
            ' Even then, it compares with the row's parsed year and not with the control's value.
            ' Without the filter, one row comes back per year and the loop keeps the last one
            ' read.
            If Val(Me.Anno.Text) > 0 Then
                Condizione = Condizione & " and Year(DataDocumento) = " & Anno & " "
            End If
            If Val(Me.IndiceAnagrafica.Text) > 0 Then
                Condizione = Condizione & " and IndiceAnagrafica = " & Val(Me.IndiceAnagrafica.Text) & " "
            End If
            If Me.ComboRiferimentoDocumento.Text <> "" Then
                Condizione = Condizione & " and ComboRiferimentoDocumento = @RiferimentoDocumento "
                Comando.Parameters.AddWithValue("@RiferimentoDocumento", Me.ComboRiferimentoDocumento.Text)
            End If
            Condizione = Condizione & " GROUP BY Year(DataDocumento) ORDER BY Year(DataDocumento)"

            Comando.CommandText = Condizione
            Comando.Connection = ConnessioneDB
            LetturaDati = Comando.ExecuteReader()

            If LetturaDati.HasRows Then
                While LetturaDati.Read
                    ' Math.Abs drops the sign, so the total always appears as a positive amount.
                    ' It is formatted with g_DecimaliValuta decimals and a " €" suffix, so a sum
                    ' of -1234.5 with 2 decimals shows as 1234.50 in the current culture's
                    ' notation.
                    Griglia.Rows(NumeroRiga).Cells(3).Value = FormatNumber(Math.Abs(LetturaDati.Item("SommaTotale")), g_DecimaliValuta) & " €"
                End While
            End If
            ' After this, cell 3 of the row holds the issued total, or stays unset if the query
            ' returned no rows.
            LetturaDati.Close()

            'DOCUMENTI RICEVUTI
            Condizione = "Select MIN(DataRiferimento) as Data, " & StringaSelect & " as SommaTotale " _
                       & "From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " _
                       & "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " _
                       & "WHERE TabellaParametriDocumenti.DocumentoDaTerzi = 1 and (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1)"

            ' Received documents: the query keeps parameters with DocumentoDaTerzi = 1 and uses
            ' DataRiferimento instead of DataDocumento. A received document therefore counts
            ' toward the year of its reference date.
            Comando.Parameters.Clear()
            If Me.Campo1Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo1 = @Campo1 "
                Comando.Parameters.AddWithValue("@Campo1", Me.Campo1Anagrafiche.Text)
            End If
            If Me.Campo2Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo2 = @Campo2 "
                Comando.Parameters.AddWithValue("@Campo2", Me.Campo2Anagrafiche.Text)
            End If
            If Me.Campo3Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo3 = @Campo3 "
                Comando.Parameters.AddWithValue("@Campo3", Me.Campo3Anagrafiche.Text)
            End If
            If Me.Campo4Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo4 = @Campo4 "
                Comando.Parameters.AddWithValue("@Campo4", Me.Campo4Anagrafiche.Text)
            End If
            If Me.Campo5Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo5 = @Campo5 "
                Comando.Parameters.AddWithValue("@Campo5", Me.Campo5Anagrafiche.Text)
            End If
            If Me.Campo6Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo6 = @Campo6 "
                Comando.Parameters.AddWithValue("@Campo6", Me.Campo6Anagrafiche.Text)
            End If
            If Me.Campo7Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo7 = @Campo7 "
                Comando.Parameters.AddWithValue("@Campo7", Me.Campo7Anagrafiche.Text)
            End If
            If Me.Campo8Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo8 = @Campo8 "
                Comando.Parameters.AddWithValue("@Campo8", Me.Campo8Anagrafiche.Text)
            End If
            If Me.Campo9Anagrafiche.Text <> "" Then
                Condizione = Condizione & " and TabellaAnagrafiche.Campo9 = @Campo9 "
                Comando.Parameters.AddWithValue("@Campo9", Me.Campo9Anagrafiche.Text)
            End If
            ' This is the same optional year filter as for issued documents, applied to
            ' DataRiferimento so it matches the grouping of this query.
            If Val(Me.Anno.Text) > 0 Then
                Condizione = Condizione & " and Year(DataRiferimento) = " & Anno & " "
            End If
            If Val(Me.IndiceAnagrafica.Text) > 0 Then
                Condizione = Condizione & " and IndiceAnagrafica = " & Val(Me.IndiceAnagrafica.Text) & " "
            End If
            If Me.ComboRiferimentoDocumento.Text <> "" Then
                Condizione = Condizione & " and ComboRiferimentoDocumento = @RiferimentoDocumento "
                Comando.Parameters.AddWithValue("@RiferimentoDocumento", Me.ComboRiferimentoDocumento.Text)
            End If
            Condizione = Condizione & " GROUP BY Year(DataRiferimento) ORDER BY Year(DataRiferimento)"

            Comando.CommandText = Condizione
            Comando.Connection = ConnessioneDB
            LetturaDati = Comando.ExecuteReader()

            If LetturaDati.HasRows Then
                While LetturaDati.Read

                    ' The received total goes into cell 4, unsigned and formatted the same way as
                    ' cell 3.
                    Griglia.Rows(NumeroRiga).Cells(4).Value = FormatNumber(Math.Abs(LetturaDati.Item("SommaTotale")), g_DecimaliValuta) & " €"

                End While
            End If
            LetturaDati.Close()

        Next NumeroRiga

        'DIFFERENZA
        For NumeroRiga = 0 To Me.Griglia.RowCount - 1

            ' The difference is issued minus received, computed after passing the formatted texts
            ' of cells 3 and 4 through ConvertiInNumeroPerDB. Because both cells hold absolute
            ' values, 1000 issued and 400 received give 600, while 400 issued and 1000 received
            ' give -600.
            Me.Griglia.Rows(NumeroRiga).Cells(5).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(NumeroRiga).Cells(3).FormattedValue) - ConvertiInNumeroPerDB(Griglia.Rows(NumeroRiga).Cells(4).FormattedValue), g_DecimaliValuta) & " €"
        Next NumeroRiga

        ' Columns 2 to 5 are hidden after being filled. Their values stay in the cells for any
        ' code that reads the grid.
        Griglia.Columns(2).Visible = False
        Griglia.Columns(3).Visible = False
        Griglia.Columns(4).Visible = False
        Griglia.Columns(5).Visible = False

        ' Switches the error handler off again before returning.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Adds the same one-row-per-year entries as CaricaGrigliaConfrontoAnni, using an identical
    ''' filtered query. It then calls CaricaGrigliaAnniMesiTMP for the rest of the grid and hides
    ''' columns 2 to 5.
    ''' </summary>
    Public Sub CaricaGrigliaConfrontoAnniMesi()

        ' A failing statement is skipped here as well, including a failure of the year query.
        ' CaricaGrigliaAnniMesiTMP is then still called.
        On Error Resume Next


        Dim Comando As New MySqlCommand
        Dim Condizione As String

        Dim StringaSelect As String

        ' The summed column is chosen here as in the other method. Here only the year rows are
        ' read from this query, so its SommaTotale value is not used in this method.
        If Me.LabelImponibileIvato.Text = "Imponibile" Then
            StringaSelect = "sum(TabellaDocumenti.TotaleImponibileConSegno)"
        Else
            StringaSelect = "sum(TabellaDocumenti.TotaleDaVisualizzareInCercaDocumentiConSegno)"
        End If

        'PRELEVO GRUPPO DI DATE DOCUMENTO
        Condizione = "Select MIN(DataDocumento) as Data, " & StringaSelect & " as SommaTotale " _
                       & "From (TabellaDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaDocumenti.CodiceDocumento) " _
                       & "LEFT JOIN TabellaAnagrafiche ON TabellaAnagrafiche.Codice = TabellaDocumenti.CodiceAnagrafica " _
                       & "WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1)"

        ' The filter clauses and parameter bindings match those of the year query in
        ' CaricaGrigliaConfrontoAnni, so both methods produce the same set of years for the same
        ' form input.
        Comando.Parameters.Clear()
        If Me.Campo1Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo1 = @Campo1 "
            Comando.Parameters.AddWithValue("@Campo1", Me.Campo1Anagrafiche.Text)
        End If
        If Me.Campo2Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo2 = @Campo2 "
            Comando.Parameters.AddWithValue("@Campo2", Me.Campo2Anagrafiche.Text)
        End If
        If Me.Campo3Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo3 = @Campo3 "
            Comando.Parameters.AddWithValue("@Campo3", Me.Campo3Anagrafiche.Text)
        End If
        If Me.Campo4Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo4 = @Campo4 "
            Comando.Parameters.AddWithValue("@Campo4", Me.Campo4Anagrafiche.Text)
        End If
        If Me.Campo5Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo5 = @Campo5 "
            Comando.Parameters.AddWithValue("@Campo5", Me.Campo5Anagrafiche.Text)
        End If
        If Me.Campo6Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo6 = @Campo6 "
            Comando.Parameters.AddWithValue("@Campo6", Me.Campo6Anagrafiche.Text)
        End If
        If Me.Campo7Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo7 = @Campo7 "
            Comando.Parameters.AddWithValue("@Campo7", Me.Campo7Anagrafiche.Text)
        End If
        If Me.Campo8Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo8 = @Campo8 "
            Comando.Parameters.AddWithValue("@Campo8", Me.Campo8Anagrafiche.Text)
        End If
        If Me.Campo9Anagrafiche.Text <> "" Then
            Condizione = Condizione & " and TabellaAnagrafiche.Campo9 = @Campo9 "
            Comando.Parameters.AddWithValue("@Campo9", Me.Campo9Anagrafiche.Text)
        End If
        If Val(Me.IndiceAnagrafica.Text) > 0 Then
            Condizione = Condizione & " and IndiceAnagrafica = " & Val(Me.IndiceAnagrafica.Text) & " "
        End If
        If Me.ComboRiferimentoDocumento.Text <> "" Then
            Condizione = Condizione & " and ComboRiferimentoDocumento = @RiferimentoDocumento "
            Comando.Parameters.AddWithValue("@RiferimentoDocumento", Me.ComboRiferimentoDocumento.Text)
        End If
        ' Years come back in ascending order, one per calendar year with matching documents. The
        ' year comes from DataDocumento, including for received documents.
        Condizione = Condizione & " GROUP BY Year(DataDocumento) ORDER BY Year(DataDocumento)"

        Comando.CommandText = Condizione
        Comando.Connection = ConnessioneDB
        Dim LetturaDati As MySqlDataReader = Comando.ExecuteReader()

        ' Each year row gets 1 in cell 0 and text in the "< 2023 >" form in cell 1.
        If LetturaDati.HasRows Then
            While LetturaDati.Read
                Me.Griglia.Rows.Add()
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = 1
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = "< " & DateValue(LetturaDati.Item("Data")).Year & " >"
            End While
        End If
        ' The reader is closed before CaricaGrigliaAnniMesiTMP runs, so the connection has no open
        ' reader when that routine is called.
        LetturaDati.Close()

        'RIEMPIO LA GRIGLIA

        Call CaricaGrigliaAnniMesiTMP()

        ' Columns 2 to 5 are hidden only after CaricaGrigliaAnniMesiTMP returns.
        Griglia.Columns(2).Visible = False
        Griglia.Columns(3).Visible = False
        Griglia.Columns(4).Visible = False
        Griglia.Columns(5).Visible = False

        ' Switches the error handler off again before returning.
        On Error GoTo 0

    End Sub

End Class
