' Builds the list of upcoming and overdue deadlines for company vehicles and shows it in a grid on
' this form. The method reads every row of TabellaAutomezziAziendali through the shared
' ConnessioneDB connection. For each of three deadline kinds (insurance, Bollo, Revisione) whose
' enable flag equals 1, it adds one grid row when the deadline is overdue, in the current month,
' or in the next month. The date cell is coloured dark red, orange or green for those three cases.
' It relies on DimensionaGrigliaScadenzeAutomezziAziendali to create the columns, on
' BolloRevisioneScaduta to judge month-based deadlines, and on ConvertiMeseInStringa for month
' names. Afterwards it updates the vehicles tab's icon and text and scrolls the grid to its last
' rows.
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali

Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each call rebuilds the grid from scratch, so calling it again replaces the previous rows
    ''' instead of appending to them.
    ''' </summary>
    Public Sub InserisciScadenzeAutomezziAziendali()

        ' A new command is created on every call; it borrows the shared ConnessioneDB connection
        ' and does not own it.
        Dim myCommand As New MySqlCommand

        ' Counts the rows added in this call across all three deadline kinds, so its value before
        ' incrementing is the index of the row just added, and alternating shading continues
        ' unbroken from one kind to the next.
        Dim i As Integer
        Dim Reader As MySqlDataReader
        ' Set only for overdue and current-month entries, never for next-month ones, so a grid
        ' holding only green rows still leaves the tab without its warning icon.
        Dim TrovatoRecord As Boolean

        ' Errors while clearing are ignored. The DataSource is dropped before RowCount is reset
        ' because a DataGridView refuses to set RowCount while it is data-bound. On Error GoTo 0
        ' then restores normal error handling for the rest of the method.
        On Error Resume Next
        GrigliaScadenzeAutomezziAziendali.DataSource = Nothing
        GrigliaScadenzeAutomezziAziendali.RowCount = 0
        GrigliaScadenzeAutomezziAziendali.Refresh()
        On Error GoTo 0

        ' Columns are created only when the grid has none, so the layout is built on the first
        ' call and reused afterwards.
        If GrigliaScadenzeAutomezziAziendali.ColumnCount = 0 Then
            DimensionaGrigliaScadenzeAutomezziAziendali()
        End If
        i = 0
        TrovatoRecord = False


        ' g_Comando is shared state and is overwritten here. Ordering by Descrizione lists
        ' vehicles alphabetically, and each vehicle's entries appear in the fixed order insurance,
        ' Bollo, Revisione.
        g_Comando = "Select * From TabellaAutomezziAziendali ORDER BY Descrizione "

        myCommand.CommandText = g_Comando

        myCommand.Connection = ConnessioneDB
        ' The reader stays open on the shared connection until the Close after the loop, and that
        ' Close must happen before the connection runs another command.
        Reader = myCommand.ExecuteReader()

        If Reader.HasRows = True Then
            Do While Reader.Read()

                ' A NULL flag skips the insurance check entirely. Any value other than 1 also
                ' skips it.
                If Not IsDBNull(Reader.Item("AbilitaScadenzaAssicurazione")) Then
                    If Reader.Item("AbilitaScadenzaAssicurazione") = 1 Then
                        ' Insurance is compared by full date, unlike Bollo and Revisione. With
                        ' today being 15 March, a deadline of 10 March is red (overdue), 15 or 20
                        ' March is orange, 5 April is green, and 5 May adds no row.
                        If DateValue(Reader.Item("ScadenzaAssicurazione")) < Now.Date Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            ' Insurance shows the day as two digits plus the month name and year,
                            ' for example "07 / " & month name & " / 2024". Bollo and Revisione
                            ' show only the month and year.
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = Format(DateValue(Reader.Item("ScadenzaAssicurazione")).Day, "00") & " / " & ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaAssicurazione")).Month) & " / " & DateValue(Reader.Item("ScadenzaAssicurazione")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Assicurazione"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            ' Item takes the column first and the row second, so only the date
                            ' cell of the new row is coloured, not the whole row.
                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.FromArgb(192, 0, 0)

                            ' Rows with an odd index get a WhiteSmoke background, giving
                            ' alternating stripes. Because i counts only rows added here, Rows(i)
                            ' refers to the row just added.
                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1
                            TrovatoRecord = True

                        ElseIf (DateValue(Reader.Item("ScadenzaAssicurazione")).Month = Now.Month And DateValue(Reader.Item("ScadenzaAssicurazione")).Year = Now.Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = Format(DateValue(Reader.Item("ScadenzaAssicurazione")).Day, "00") & " / " & ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaAssicurazione")).Month) & " / " & DateValue(Reader.Item("ScadenzaAssicurazione")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Assicurazione"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.FromArgb(255, 128, 0)

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1
                            TrovatoRecord = True

                        ElseIf (DateValue(Reader.Item("ScadenzaAssicurazione")).Month = Now.AddMonths(1).Month And DateValue(Reader.Item("ScadenzaAssicurazione")).Year = Now.AddMonths(1).Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = Format(DateValue(Reader.Item("ScadenzaAssicurazione")).Day, "00") & " / " & ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaAssicurazione")).Month) & " / " & DateValue(Reader.Item("ScadenzaAssicurazione")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Assicurazione"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.Green

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            ' Next-month entries increment the row counter but deliberately leave
                            ' TrovatoRecord unchanged.
                            i = i + 1
                        End If
                    End If
                End If


                ' The Bollo check runs independently of the insurance check, so one vehicle can
                ' contribute up to three rows in a single pass.
                If Not IsDBNull(Reader.Item("AbilitaScadenzaBollo")) Then
                    If Reader.Item("AbilitaScadenzaBollo") = 1 Then
                        ' Bollo and Revisione are handled at month granularity: only the month and
                        ' year of the stored date are passed, and BolloRevisioneScaduta decides
                        ' whether that counts as overdue. Because of the ElseIf chain, a true
                        ' result wins over the current-month and next-month tests.
                        If BolloRevisioneScaduta(DateValue(Reader.Item("ScadenzaBollo")).Month, DateValue(Reader.Item("ScadenzaBollo")).Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            ' No day is shown here, which matches the month-only comparison used
                            ' for this deadline.
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaBollo")).Month) & " / " & DateValue(Reader.Item("ScadenzaBollo")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Bollo"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.FromArgb(192, 0, 0)

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1
                            TrovatoRecord = True

                        ElseIf (DateValue(Reader.Item("ScadenzaBollo")).Month = Now.Month And DateValue(Reader.Item("ScadenzaBollo")).Year = Now.Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaBollo")).Month) & " / " & DateValue(Reader.Item("ScadenzaBollo")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Bollo"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.FromArgb(255, 128, 0)

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1
                            TrovatoRecord = True

                        ElseIf (DateValue(Reader.Item("ScadenzaBollo")).Month = Now.AddMonths(1).Month And DateValue(Reader.Item("ScadenzaBollo")).Year = Now.AddMonths(1).Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaBollo")).Month) & " / " & DateValue(Reader.Item("ScadenzaBollo")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Bollo"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.Green

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1

                        End If
                    End If
                End If

                ' Revisione repeats the Bollo logic field for field, so a change to one
                ' month-based branch usually needs the same change in the other.
                If Not IsDBNull(Reader.Item("AbilitaScadenzaRevisione")) Then
                    If Reader.Item("AbilitaScadenzaRevisione") = 1 Then

                        ' The same month-and-year test as Bollo is used, so the day stored in
                        ' ScadenzaRevisione never affects the outcome.
                        If BolloRevisioneScaduta(DateValue(Reader.Item("ScadenzaRevisione")).Month, DateValue(Reader.Item("ScadenzaRevisione")).Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaRevisione")).Month) & " / " & DateValue(Reader.Item("ScadenzaRevisione")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Revisione"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.FromArgb(192, 0, 0)

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1
                            TrovatoRecord = True

                        ElseIf (DateValue(Reader.Item("ScadenzaRevisione")).Month = Now.Month And DateValue(Reader.Item("ScadenzaRevisione")).Year = Now.Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaRevisione")).Month) & " / " & DateValue(Reader.Item("ScadenzaRevisione")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Revisione"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.FromArgb(255, 128, 0)

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1
                            TrovatoRecord = True

                        ElseIf (DateValue(Reader.Item("ScadenzaRevisione")).Month = Now.AddMonths(1).Month And DateValue(Reader.Item("ScadenzaRevisione")).Year = Now.AddMonths(1).Year) Then
                            GrigliaScadenzeAutomezziAziendali.Rows.Add()
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(0).Value = Reader.Item("Indice")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(1).Value = ConvertiMeseInStringa(DateValue(Reader.Item("ScadenzaRevisione")).Month) & " / " & DateValue(Reader.Item("ScadenzaRevisione")).Year
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(2).Value = "Revisione"
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(3).Value = Reader.Item("Descrizione")
                            GrigliaScadenzeAutomezziAziendali.Rows(GrigliaScadenzeAutomezziAziendali.RowCount - 1).Cells(4).Value = Reader.Item("Targa")

                            GrigliaScadenzeAutomezziAziendali.Item(1, GrigliaScadenzeAutomezziAziendali.RowCount - 1).Style.ForeColor = Color.Green

                            If i Mod 2 <> 0 Then
                                GrigliaScadenzeAutomezziAziendali.Rows(i).DefaultCellStyle.BackColor = Color.WhiteSmoke
                            End If
                            i = i + 1
                        End If

                    End If
                End If

            Loop
        End If
        ' Closing the reader releases the shared connection for later commands. It runs whether or
        ' not any rows were returned.
        Reader.Close()


        ' The tab gets image 0 when at least one overdue or current-month entry exists. ImageIndex
        ' -1 removes the image. The two text strings differ only in leading spaces, so the label
        ' sits differently depending on whether an icon occupies the space before it.
        If TrovatoRecord = True Then
            PanelInfo.TabPages("TabPageAutomezzi").ImageIndex = 0
            PanelInfo.TabPages("TabPageAutomezzi").Text = "  Automezzi      "
        Else
            PanelInfo.TabPages("TabPageAutomezzi").ImageIndex = -1
            PanelInfo.TabPages("TabPageAutomezzi").Text = "      Automezzi      "
        End If


        ' Scrolling errors are ignored here. With more than two rows, the first visible row is set
        ' so the final rows come into view; for example, with 5 rows, row index 3 becomes the
        ' first one displayed.
        On Error Resume Next
        If GrigliaScadenzeAutomezziAziendali.RowCount > 2 Then
            GrigliaScadenzeAutomezziAziendali.FirstDisplayedScrollingRowIndex = GrigliaScadenzeAutomezziAziendali.RowCount - 2
        End If
        On Error GoTo 0

    End Sub

End Class
