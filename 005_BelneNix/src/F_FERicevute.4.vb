' Fills two display grids of received invoices from the rows of GrigliaTemp, and keeps the Dal/Al
' date range in step with the month, year, calendar and quick-pick controls. CompilaGriglia
' filters each GrigliaTemp row by the text in Mittente. It then looks the row up in GrigliaTemp2,
' matching column 1 there against column 2 here, to decide whether the row goes to Griglia (new
' documents) or Griglia2 (archived). The date handlers write Dal and Al as day/month/year text and
' then call AggiornaGriglia, while g_DataSelezionata carries the date to and from F_Calendario.
' The shared flag NonFareSelectedIndexChanged must be set around any code that changes the Mese or
' Anno text, so that their SelectedIndexChanged handlers don't rebuild the range and refresh a
' second time.
Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one row to Griglia or Griglia2 for every GrigliaTemp row that passes the sender
    ''' filter, then updates the two count labels and starts TimerProgressBarEsportazione. Rows are
    ''' added to whatever the two grids already hold, since nothing in this method clears them.
    ''' </summary>
    Public Sub CompilaGriglia()

        'RIEMPIO LA MIA GRIGLIA DI VISUALIZZAZIONE ANCHE PER LE FATTURE RICEVUTE


        Griglia.Visible = False
        Griglia2.Visible = False

        'GISTIONE PER SEPARARE LE FATTURE ARCHIVIATE DA QUELLE NORMALI
        '************************************************************************************
        ProgressBarMenu.Maximum = GrigliaTemp.RowCount
        ProgressBarMenu.Value = 0

        For i As Integer = 0 To GrigliaTemp.RowCount - 1
            Dim AggiungiRiga As Boolean = True
            ' PtrElem is always equal to i, and both are used below to index the same GrigliaTemp
            ' row.
            Dim PtrElem As Integer = i
            ' A row with no match in GrigliaTemp2 stays non-archived and lands in Griglia.
            Dim Archiviato As Boolean = False
            Dim PostoRicerca As Boolean = True


            ' Linear scan of GrigliaTemp2 in which the first matching row decides the state, so
            ' later duplicates are ignored. Only the exact text "Archiviato" in its column 2 sends
            ' the row to Griglia2; any other value, including an empty one, counts as not
            ' archived.
            For iv As Integer = 0 To GrigliaTemp2.RowCount - 1
                If GrigliaTemp2.Rows(iv).Cells(1).FormattedValue = GrigliaTemp.Rows(PtrElem).Cells(2 _
                ).FormattedValue Then

                    If GrigliaTemp2.Rows(iv).Cells(2).FormattedValue = "Archiviato" Then
                        Archiviato = True
                    Else
                        Archiviato = False
                    End If
                    Exit For

                Else
                End If
            Next

            ' A blank Mittente keeps every row. Otherwise the trimmed, upper-cased search text
            ' must occur in column 5, which is upper-cased too so case is ignored, or in column 4
            ' taken as it stands. For example, a search for "abc" matches a column-5 value of "Abc
            ' Xyz".
            If Trim(Mittente.Text) <> "" Then


                If UCase(GrigliaTemp.Rows(PtrElem).Cells(5).FormattedValue.ToString()).Contains(UCase _
              (Trim(Mittente.Text))) _
              Or GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue.ToString().Contains(UCase _
              (Trim(Mittente.Text))) Then

                Else
                    PostoRicerca = False
                End If

            End If

            ' Rows that fail the sender filter add nothing to either grid, but they still advance
            ' the progress bar below.
            If PostoRicerca Then
                ' AGGIUNTA VISUALIZZAZIONE DI FATTURE NELLA GRIGLIA CREANDO UNSECONDO SET DI DATI CHE
                ' ANDRANNO SULLA GRIGLIA DELLE FATTURE ARCHIVIATE O NELLA GRIGLIA DELLE FATTURE NORMALI
                If Not Archiviato Then

                    ' Column mapping into the new row: 0 from the short date of column 3, 1 from
                    ' column 2, 2 to 5 from columns 10 to 13, 6 from the composed name, 7 from the
                    ' document reference, 8 from column 6, and 9 to 10 from columns 15 to 16.
                    ' DateValue throws if column 3 does not hold a parseable date, and nothing in
                    ' this method catches that error.
                    Griglia.Rows.Add()
                    Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = FormatDateTime(DateValue _
                    (GrigliaTemp.Rows(PtrElem).Cells(3).FormattedValue), DateFormat.ShortDate)

                    Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(PtrElem _
                 ).Cells(2).FormattedValue

                    Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = GrigliaTemp.Rows(PtrElem _
                   ).Cells(10).FormattedValue
                    Griglia.Rows(Griglia.RowCount - 1).Cells(3).Value = GrigliaTemp.Rows(PtrElem _
                   ).Cells(11).FormattedValue
                    Griglia.Rows(Griglia.RowCount - 1).Cells(4).Value = GrigliaTemp.Rows(PtrElem _
                ).Cells(12).FormattedValue
                    Griglia.Rows(Griglia.RowCount - 1).Cells(5).Value = GrigliaTemp.Rows(PtrElem _
                      ).Cells(13).FormattedValue

                    ' Builds "name (P.Iva x - C.F. y)" and drops whichever of column 4 or column
                    ' 14 is empty. For example, name "Abc" with column 4 "123" and column 14 empty
                    ' gives "Abc (P.Iva 123)". When both are empty, the last branch still writes
                    ' the prefix, giving "Abc (C.F. )".
                    Dim RagioneSociale As String = GrigliaTemp.Rows(PtrElem).Cells(5).FormattedValue 'aggiunto codice e p.iva
                    RagioneSociale = RagioneSociale & " ("
                    If GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue <> "" And GrigliaTemp.Rows(PtrElem).Cells(14).FormattedValue <> "" Then
                        RagioneSociale = RagioneSociale & "P.Iva " & GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue & " - C.F. " & GrigliaTemp.Rows(PtrElem).Cells(14).FormattedValue
                    Else
                        If GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue <> "" Then
                            RagioneSociale = RagioneSociale & "P.Iva " & GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue
                        Else
                            RagioneSociale = RagioneSociale & "C.F. " & GrigliaTemp.Rows(PtrElem).Cells(14).FormattedValue
                        End If
                    End If
                    RagioneSociale = RagioneSociale & ")"
                    Griglia.Rows(Griglia.RowCount - 1).Cells(6).Value = RagioneSociale


                    ' The text "+ Documenti" in column 9 is copied as it is. Any other value is
                    ' joined with the number from column 7 and the short date from column 8,
                    ' giving for example "X n° 5 del " followed by the date, so column 8 must then
                    ' parse as a date.
                    If GrigliaTemp.Rows(i).Cells(9).FormattedValue <> "+ Documenti" Then


                        Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = _
                       GrigliaTemp.Rows(i).Cells(9).FormattedValue & " n° " & _
                       GrigliaTemp.Rows(i).Cells(7).FormattedValue & " del " & FormatDateTime _
                       (DateValue(GrigliaTemp.Rows(i).Cells(8).FormattedValue), DateFormat.ShortDate)

                    Else
                        Griglia.Rows(Griglia.RowCount - 1).Cells(7).Value = "+ Documenti"
                    End If


                    Griglia.Rows(Griglia.RowCount - 1).Cells(8).Value = GrigliaTemp.Rows(PtrElem _
                   ).Cells(6).FormattedValue
                    Griglia.Rows(Griglia.RowCount - 1).Cells(9).Value = GrigliaTemp.Rows(PtrElem _
                  ).Cells(15).FormattedValue
                    Griglia.Rows(Griglia.RowCount - 1).Cells(10).Value = GrigliaTemp.Rows(PtrElem _
                  ).Cells(16).FormattedValue


                    ' Only rows with a non-empty column 1 get their date cell drawn underlined, in
                    ' blue Arial 9; every other row keeps the grid's default cell style.
                    If Griglia.Rows(Griglia.RowCount - 1).Cells(1).FormattedValue <> "" Then
                        Griglia(0, Griglia.RowCount - 1).Style.Font = _
                          New Font("Arial", 9, FontStyle.Underline)
                        Griglia(0, Griglia.RowCount - 1).Style.ForeColor = Color.FromArgb(0, 0, 255)
                    End If

                Else

                    ' This branch uses the same column mapping and formatting as the Griglia
                    ' branch above, applied to Griglia2. A change to one branch must be copied to
                    ' the other, or the two grids' columns will no longer line up.
                    Griglia2.Rows.Add()
                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(0).Value = FormatDateTime(DateValue _
                      (GrigliaTemp.Rows(PtrElem).Cells(3).FormattedValue), DateFormat.ShortDate)

                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(1).Value = GrigliaTemp.Rows(PtrElem _
                  ).Cells(2).FormattedValue

                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(2).Value = GrigliaTemp.Rows(PtrElem _
                      ).Cells(10).FormattedValue
                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(3).Value = GrigliaTemp.Rows(PtrElem _
                      ).Cells(11).FormattedValue
                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(4).Value = GrigliaTemp.Rows(PtrElem _
                   ).Cells(12).FormattedValue
                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(5).Value = GrigliaTemp.Rows(PtrElem _
                     ).Cells(13).FormattedValue

                    Dim RagioneSociale As String = GrigliaTemp.Rows(PtrElem).Cells(5).FormattedValue 'aggiunto codice e p.iva
                    RagioneSociale = RagioneSociale & " ("
                    If GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue <> "" And GrigliaTemp.Rows(PtrElem).Cells(14).FormattedValue <> "" Then
                        RagioneSociale = RagioneSociale & "P.Iva " & GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue & " - C.F. " & GrigliaTemp.Rows(PtrElem).Cells(14).FormattedValue
                    Else
                        If GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue <> "" Then
                            RagioneSociale = RagioneSociale & "P.Iva " & GrigliaTemp.Rows(PtrElem).Cells(4).FormattedValue
                        Else
                            RagioneSociale = RagioneSociale & "C.F. " & GrigliaTemp.Rows(PtrElem).Cells(14).FormattedValue
                        End If
                    End If
                    RagioneSociale = RagioneSociale & ")"
                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(6).Value = RagioneSociale

                    If GrigliaTemp.Rows(i).Cells(9).FormattedValue <> "+ Documenti" Then


                        Griglia2.Rows(Griglia2.RowCount - 1).Cells(7).Value = _
                      GrigliaTemp.Rows(i).Cells(9).FormattedValue & " n° " & _
                      GrigliaTemp.Rows(i).Cells(7).FormattedValue & " del " & FormatDateTime _
                      (DateValue(GrigliaTemp.Rows(i).Cells(8).FormattedValue), DateFormat.ShortDate)

                    Else
                        Griglia2.Rows(Griglia2.RowCount - 1).Cells(7).Value = "+ Documenti"
                    End If


                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(8).Value = GrigliaTemp.Rows(PtrElem _
                  ).Cells(6).FormattedValue
                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(9).Value = GrigliaTemp.Rows(PtrElem _
                 ).Cells(15).FormattedValue
                    Griglia2.Rows(Griglia2.RowCount - 1).Cells(10).Value = GrigliaTemp.Rows(PtrElem _
                 ).Cells(16).FormattedValue

                    If Griglia2.Rows(Griglia2.RowCount - 1).Cells(1).FormattedValue <> "" Then
                        Griglia2(0, Griglia2.RowCount - 1).Style.Font = _
                          New Font("Arial", 9, FontStyle.Underline)
                        Griglia2(0, Griglia2.RowCount - 1).Style.ForeColor = Color.FromArgb(0, 0, 255)
                    End If

                End If

            End If
            ' DoEvents lets the form repaint the progress bar and handle input during a long fill,
            ' so any event handler it triggers runs in the middle of this loop.
            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Application.DoEvents()
        Next

        Griglia.Visible = True
        Griglia2.Visible = True

        'In agguinta mi segna il num delle ferifatture che leggo
        If Griglia.RowCount > 0 Then
            ' The counts use each grid's full RowCount, which includes any rows the grid held
            ' before this call.
            Label5.Text = "Documenti Nuovi ... (" & Griglia.RowCount & ")"
        Else
            Label5.Text = "Documenti Nuovi ..."
        End If

        If Griglia2.RowCount > 0 Then
            Label6.Text = "Documenti Archiviati ... (" & Griglia2.RowCount & ")"
        Else
            Label6.Text = "Documenti Archiviati ..."
        End If

        'LASCIO ABILIATA LA BARRA DI AVANZAMENTO PER UN TEMPO PRESTABILITO
        TimerProgressBarEsportazione.Start()

    End Sub

    ''' <summary>
    ''' Sets Dal to the first day and Al to the last day of the current month, taking the last day
    ''' from GiorniMese. The month is not zero-padded here, so March gives "01/3/" followed by the
    ''' year. The flag keeps the Mese and Anno handlers from reacting to their Text changes, so the
    ''' grid is refreshed only once, by the final AggiornaGriglia call.
    ''' </summary>
    Private Sub MeseCorrente_Click(sender As Object, e As EventArgs) Handles MeseCorrente.Click
        NonFareSelectedIndexChanged = True
        Dal.Text = "01/" & Now.Month & "/" & Now.Year
        Al.Text = GiorniMese(Now.Month, Now.Year) & "/" & Now.Month & "/" & Now.Year
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        NonFareSelectedIndexChanged = False
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Opens F_Calendario with the current Dal text placed in g_DataSelezionata, then reads back
    ''' whatever that variable holds when the modal dialog closes. An empty value leaves both Dal
    ''' and the grid unchanged. Errors are suppressed for the whole handler, and focus always
    ''' returns to Dal.
    ''' </summary>
    Private Sub LabelDal_Click(sender As Object, e As EventArgs) Handles LabelDal.Click
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
            AggiornaGriglia()
        End If
        Dal.Focus()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' LabelDal is hidden while Dal has focus, and any existing text is selected so that typing
    ''' replaces it.
    ''' </summary>
    Private Sub Dal_GotFocus(sender As Object, e As EventArgs) Handles Dal.GotFocus
        LabelDal.Visible = False
        If Dal.Text <> "" Then Dal.SelectAll()
    End Sub

    ''' <summary>
    ''' On leaving the box, LabelDal is shown only if the box is empty. The text is then normalised
    ''' by ConvertiInData and cleared if IsDateCris rejects it. Clearing the text raises
    ''' Dal_TextChanged, which shows LabelDal again because the box no longer has focus.
    ''' </summary>
    Private Sub Dal_LostFocus(sender As Object, e As EventArgs) Handles Dal.LostFocus
        If Dal.Text = "" Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
        Dal.Text = ConvertiInData(Dal.Text)
        If Not IsDateCris(Dal.Text) Then Dal.Text = ""
    End Sub

    Private Sub Dal_TextChanged(sender As Object, e As EventArgs) Handles Dal.TextChanged
        ' Handles text set from code, for example by ResetDalAl_Click: the label shows only when
        ' the box is empty and does not have focus.
        If Dal.Text = "" And Not Dal.Focused Then
            LabelDal.Visible = True
        Else
            LabelDal.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Performs the same calendar round trip as LabelDal_Click, but reads and writes Al.
    ''' </summary>
    Private Sub LabelAl_Click(sender As Object, e As EventArgs) Handles LabelAl.Click
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
            AggiornaGriglia()
        End If
        Al.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Al_GotFocus(sender As Object, e As EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then Al.SelectAll()
    End Sub

    ''' <summary>
    ''' Works like Dal_LostFocus for Al: the text is normalised, cleared if invalid, and LabelAl is
    ''' shown when the box is empty.
    ''' </summary>
    Private Sub Al_LostFocus(sender As Object, e As EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
        Al.Text = ConvertiInData(Al.Text)
        If Not IsDateCris(Al.Text) Then Al.Text = ""
    End Sub

    Private Sub Al_TextChanged(sender As Object, e As EventArgs) Handles Al.TextChanged

        ' LabelAl shows only when Al is empty and unfocused, so a clear made from code brings the
        ' label back.
        If Al.Text = "" And Not Al.Focused Then
            LabelAl.Visible = True
        Else
            LabelAl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the range, month and year under the flag so the Mese and Anno handlers stay silent,
    ''' then refreshes once. The emptied Dal and Al boxes bring their labels back through their
    ''' TextChanged handlers.
    ''' </summary>
    Private Sub ResetDalAl_Click(sender As Object, e As EventArgs) Handles ResetDalAl.Click
        NonFareSelectedIndexChanged = True
        Dal.Text = ""
        Al.Text = ""
        Mese.Text = ""
        Anno.Text = ""
        NonFareSelectedIndexChanged = False
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Rebuilds Dal and Al from the year. An empty year clears the range and the month. With a
    ''' month selected, the range covers that month; otherwise it covers the whole year, from 01/01
    ''' to 31/12. A month text outside the twelve names leaves Dal and Al as they were, but the grid
    ''' is still refreshed.
    ''' </summary>
    Private Sub Anno_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Anno.SelectedIndexChanged
        'stoppa l'esecuzione al reset dei dati 
        If NonFareSelectedIndexChanged Then Exit Sub
        If Anno.Text = "" Then
            Dal.Text = ""
            Al.Text = ""
            Mese.Text = ""
        Else
            If Mese.Text <> "" Then
                ' Months are written with two digits; for example, "Aprile" with year Y gives
                ' 01/04/Y to 30/04/Y.
                Select Case Mese.Text
                    Case "Gennaio"
                        Dal.Text = "01" & "/" & "01" & "/" & Anno.Text
                        Al.Text = "31" & "/" & "01" & "/" & Anno.Text
                    Case "Febbraio"
                        Dal.Text = "01" & "/" & "02" & "/" & Anno.Text
                        ' February is the only month whose last day depends on the year, so that
                        ' day comes from GiorniMese instead of a fixed number.
                        Al.Text = GiorniMese(2, Anno.Text) & "/" & "02" & "/" & Anno.Text
                    Case "Marzo"
                        Dal.Text = "01" & "/" & "03" & "/" & Anno.Text
                        Al.Text = "31" & "/" & "03" & "/" & Anno.Text
                    Case "Aprile"
                        Dal.Text = "01" & "/" & "04" & "/" & Anno.Text
                        Al.Text = "30" & "/" & "04" & "/" & Anno.Text
                    Case "Maggio"
                        Dal.Text = "01" & "/" & "05" & "/" & Anno.Text
                        Al.Text = "31" & "/" & "05" & "/" & Anno.Text
                    Case "Giugno"
                        Dal.Text = "01" & "/" & "06" & "/" & Anno.Text
                        Al.Text = "30" & "/" & "06" & "/" & Anno.Text
                    Case "Luglio"
                        Dal.Text = "01" & "/" & "07" & "/" & Anno.Text
                        Al.Text = "31" & "/" & "07" & "/" & Anno.Text
                    Case "Agosto"
                        Dal.Text = "01" & "/" & "08" & "/" & Anno.Text
                        Al.Text = "31" & "/" & "08" & "/" & Anno.Text
                    Case "Settembre"
                        Dal.Text = "01" & "/" & "09" & "/" & Anno.Text
                        Al.Text = "30" & "/" & "09" & "/" & Anno.Text
                    Case "Ottobre"
                        Dal.Text = "01" & "/" & "10" & "/" & Anno.Text
                        Al.Text = "31" & "/" & "10" & "/" & Anno.Text
                    Case "Novembre"
                        Dal.Text = "01" & "/" & "11" & "/" & Anno.Text
                        Al.Text = "30" & "/" & "11" & "/" & Anno.Text
                    Case "Dicembre"
                        Dal.Text = "01" & "/" & "12" & "/" & Anno.Text
                        Al.Text = "31" & "/" & "12" & "/" & Anno.Text
                End Select
            Else
                Dal.Text = "01" & "/01/" & Anno.Text
                Al.Text = "31" & "/12/" & Anno.Text
            End If
        End If
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Works like LabelDal_Click but also keeps the range ordered: if the picked Dal is later than
    ''' a valid Al, Al is moved to the same date. AggiornaGriglia runs even when the dialog returns
    ''' nothing, and errors such as an unparseable date are suppressed.
    ''' </summary>
    Private Sub Dal_DoubleClick(sender As Object, e As EventArgs) Handles Dal.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
            If IsDateCris(Al.Text) Then
                If DateValue(Dal.Text) > DateValue(Al.Text) Then
                    Al.Text = Dal.Text
                End If
            End If
        End If
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Mirrors Dal_DoubleClick: if the picked Al is earlier than a valid Dal, Dal is pulled back to
    ''' the same date.
    ''' </summary>
    Private Sub Al_DoubleClick(sender As Object, e As EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
            If IsDateCris(Dal.Text) Then
                If DateValue(Al.Text) < DateValue(Dal.Text) Then
                    Dal.Text = Al.Text
                End If
            End If
        End If
        AggiornaGriglia()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Does nothing while Anno is empty or the flag is set. Each month name gives that month's
    ''' first and last day in the chosen year, using the same table as Anno_SelectedIndexChanged.
    ''' </summary>
    Private Sub Mese_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Mese.SelectedIndexChanged
        'stoppa l'esecuzione al reset dei dati 
        If Anno.Text = "" Or NonFareSelectedIndexChanged Then Exit Sub
        Select Case Mese.Text
            Case "Gennaio"
                Dal.Text = "01" & "/" & "01" & "/" & Anno.Text
                Al.Text = "31" & "/" & "01" & "/" & Anno.Text
            Case "Febbraio"
                Dal.Text = "01" & "/" & "02" & "/" & Anno.Text
                Al.Text = GiorniMese(2, Anno.Text) & "/" & "02" & "/" & Anno.Text
            Case "Marzo"
                Dal.Text = "01" & "/" & "03" & "/" & Anno.Text
                Al.Text = "31" & "/" & "03" & "/" & Anno.Text
            Case "Aprile"
                Dal.Text = "01" & "/" & "04" & "/" & Anno.Text
                Al.Text = "30" & "/" & "04" & "/" & Anno.Text
            Case "Maggio"
                Dal.Text = "01" & "/" & "05" & "/" & Anno.Text
                Al.Text = "31" & "/" & "05" & "/" & Anno.Text
            Case "Giugno"
                Dal.Text = "01" & "/" & "06" & "/" & Anno.Text
                Al.Text = "30" & "/" & "06" & "/" & Anno.Text
            Case "Luglio"
                Dal.Text = "01" & "/" & "07" & "/" & Anno.Text
                Al.Text = "31" & "/" & "07" & "/" & Anno.Text
            Case "Agosto"
                Dal.Text = "01" & "/" & "08" & "/" & Anno.Text
                Al.Text = "31" & "/" & "08" & "/" & Anno.Text
            Case "Settembre"
                Dal.Text = "01" & "/" & "09" & "/" & Anno.Text
                Al.Text = "30" & "/" & "09" & "/" & Anno.Text
            Case "Ottobre"
                Dal.Text = "01" & "/" & "10" & "/" & Anno.Text
                Al.Text = "31" & "/" & "10" & "/" & Anno.Text
            Case "Novembre"
                Dal.Text = "01" & "/" & "11" & "/" & Anno.Text
                Al.Text = "30" & "/" & "11" & "/" & Anno.Text
            Case "Dicembre"
                Dal.Text = "01" & "/" & "12" & "/" & Anno.Text
                Al.Text = "31" & "/" & "12" & "/" & Anno.Text
            ' Clearing the month widens the range back to the full year.
            Case ""
                If Anno.Text <> "" Then
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
                Else
                    Dal.Text = ""
                    Al.Text = ""
                End If
        End Select
        AggiornaGriglia()
    End Sub

End Class
