' Lays out a day's appointments or interventions on the calendar grid and handles the form's grid
' and time-range events. CaricaAppuntamentiGiorno reads the staged rows in GrigliaTemp and matches
' each one to the Griglia slot with the same HH:mm start time. It spreads each entry over as many
' consecutive slots as its duration spans, and colours it by calendar type and by zone. Changes to
' the start time, end time or interval rebuild the slot rows with AggiornaIntervalloGriglia before
' CaricaAppuntamenti runs again. GiornoFestivo is a shared helper that flags fixed public holidays
' and Easter Monday.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Partial Public Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form

#Region "Variabili"
#End Region

#Region "Metodi"
    ''' <summary>
    ''' Carica gli eventuali appuntamenti nel giorno selezionato
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub CaricaAppuntamentiGiorno()
        ' Any runtime error skips only the failing statement and continues. An entry that runs
        ' past the last slot row therefore just loses its overflow rows instead of aborting the
        ' whole load.
        On Error Resume Next

        Dim NRigaTemp As Integer
        Dim NRigaGriglia As Integer
        Dim Colore As Color

        ' Only the text "Interventi" selects the interventions colour; every other calendar type
        ' falls back to the appointments colour.
        Select Case TipoCalendario.Text
            Case "Interventi"
                Colore = g_ColoreInterventi

            Case "Appuntamenti"
                Colore = g_ColoreAppuntamenti

            Case Else
                Colore = g_ColoreAppuntamenti

        End Select

        Dim NumeroRigheIncremento As Integer = 0

        For NRigaTemp = 0 To GrigliaTemp.RowCount - 1

            For NRigaGriglia = 0 To Griglia.RowCount - 1

                ' A staged row matches a slot when its start time, formatted as HH:mm, equals the
                ' slot's displayed time text. A start that falls between slots finds no match and
                ' is not shown.
                If Format(GrigliaTemp.Rows(NRigaTemp).Cells(3).Value, "HH:mm") = Griglia.Rows(NRigaGriglia).Cells(1).FormattedValue Then
                    'Modifico il colore dello sfondo del dataGridView 
                    If GrigliaTemp.Rows(NRigaTemp).Cells(4).FormattedValue <> "" Then

                        ' The number of extra slots is the duration divided by the interval, using
                        ' integer division, minus one. For example, 90 with interval 30 gives 2,
                        ' so rows 0 to 2 are filled. A duration of 20 gives -1, so the loop below
                        ' writes nothing. An interval of 0 makes the division fail, and under
                        ' Resume Next the variable keeps its previous value.
                        NumeroRigheIncremento = (Val(GrigliaTemp.Rows(NRigaTemp).Cells(4).FormattedValue) \ Val(Intervallo.Text)) - 1

                        'Eseguo il cilco
                        For i As Integer = 0 To NumeroRigheIncremento

                            'Inserisco i dati nelle celle della DataGridView
                            If TipoCalendario.Text = "Appuntamenti" Then
                                ' Column 0 takes staged column 0 for appointments and staged
                                ' column 18 for any other type. The same choice is repeated in the
                                ' single-slot branch.
                                Griglia.Rows(NRigaGriglia + i).Cells(0).Value = GrigliaTemp.Rows(NRigaTemp).Cells(0).FormattedValue
                            Else
                                Griglia.Rows(NRigaGriglia + i).Cells(0).Value = GrigliaTemp.Rows(NRigaTemp).Cells(18).FormattedValue
                            End If
                            If i = 0 Then

                                ' Only the first slot of a multi-slot entry carries the real
                                ' details, taken from staged columns 10, 6, 5 and 16.
                                Griglia.Rows(NRigaGriglia + i).Cells(3).Value = GrigliaTemp.Rows(NRigaTemp).Cells(10).FormattedValue
                                Griglia.Rows(NRigaGriglia + i).Cells(4).Value = GrigliaTemp.Rows(NRigaTemp).Cells(6).FormattedValue
                                Griglia.Rows(NRigaGriglia + i).Cells(5).Value = GrigliaTemp.Rows(NRigaTemp).Cells(5).FormattedValue
                                Griglia.Rows(NRigaGriglia + i).Cells(6).Value = GrigliaTemp.Rows(NRigaTemp).Cells(16).FormattedValue

                                Griglia(3, NRigaGriglia + i).Style.ForeColor = Color.Black
                                'Colorazione di un diverso colore gli appuntamenti creati da altre zone
                                If ZonaDestinazione.Text = GrigliaTemp.Rows(NRigaTemp).Cells(19).FormattedValue Or ZonaDestinazione.Text = "" Then 'cambia colore allo sfondo
                                    Griglia(3, NRigaGriglia + i).Style.BackColor = Colore
                                    Griglia(4, NRigaGriglia + i).Style.BackColor = Colore
                                    Griglia(5, NRigaGriglia + i).Style.BackColor = Colore
                                    Griglia(6, NRigaGriglia + i).Style.BackColor = Colore
                                Else
                                    Griglia(3, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                    Griglia(4, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                    Griglia(5, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                    Griglia(6, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                End If
                            Else
                                ' Continuation slots show an arrow and ditto quote marks in grey
                                ' text. They visually extend the first slot while keeping the same
                                ' background rule.
                                Griglia.Rows(NRigaGriglia + i).Cells(3).Value = "▼"
                                Griglia.Rows(NRigaGriglia + i).Cells(4).Value = Chr(34)
                                Griglia.Rows(NRigaGriglia + i).Cells(5).Value = Chr(34)
                                Griglia.Rows(NRigaGriglia + i).Cells(6).Value = Chr(34)
                                If TipoCalendario.Text = "Appuntamenti" Then
                                    Griglia(3, NRigaGriglia + i).Style.ForeColor = Color.DimGray
                                ElseIf TipoCalendario.Text = "Interventi" Then
                                    Griglia(3, NRigaGriglia + i).Style.ForeColor = Color.DimGray
                                Else
                                    Griglia(3, NRigaGriglia + i).Style.ForeColor = Color.DimGray
                                End If

                                Griglia(4, NRigaGriglia + i).Style.ForeColor = Color.Gray
                                Griglia(5, NRigaGriglia + i).Style.ForeColor = Color.Gray
                                Griglia(6, NRigaGriglia + i).Style.ForeColor = Color.Gray
                                'Colorazione di un diverso colore gli appuntamenti creati da altre zone
                                If ZonaDestinazione.Text = GrigliaTemp.Rows(NRigaTemp).Cells(19).FormattedValue Or ZonaDestinazione.Text = "" Then 'cambia colore allo sfondo
                                    Griglia(3, NRigaGriglia + i).Style.BackColor = Colore
                                    Griglia(4, NRigaGriglia + i).Style.BackColor = Colore
                                    Griglia(5, NRigaGriglia + i).Style.BackColor = Colore
                                    Griglia(6, NRigaGriglia + i).Style.BackColor = Colore
                                Else
                                    Griglia(3, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                    Griglia(4, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                    Griglia(5, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                    Griglia(6, NRigaGriglia + i).Style.BackColor = Color.LightGray
                                End If
                            End If
                            ' Staged column 1 is copied into column 7 on every covered slot, not
                            ' just the first. This lets each row of a spanned entry carry the same
                            ' value.
                            Griglia.Rows(NRigaGriglia + i).Cells(7).Value = GrigliaTemp.Rows(NRigaTemp).Cells(1).FormattedValue
                            Griglia(1, NRigaGriglia + i).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                            Griglia(1, NRigaGriglia + i).Style.ForeColor = Color.Black

                        Next

                    Else
                        ' An entry with no duration fills exactly one slot, with the same columns
                        ' and colouring as the first slot of a spanned entry.
                        If TipoCalendario.Text = "Appuntamenti" Then
                            Griglia.Rows(NRigaGriglia).Cells(0).Value = GrigliaTemp.Rows(NRigaTemp).Cells(0).FormattedValue
                        Else
                            Griglia.Rows(NRigaGriglia).Cells(0).Value = GrigliaTemp.Rows(NRigaTemp).Cells(18).FormattedValue
                        End If
                        Griglia.Rows(NRigaGriglia).Cells(3).Value = GrigliaTemp.Rows(NRigaTemp).Cells(10).FormattedValue
                        Griglia.Rows(NRigaGriglia).Cells(4).Value = GrigliaTemp.Rows(NRigaTemp).Cells(6).FormattedValue
                        Griglia.Rows(NRigaGriglia).Cells(5).Value = GrigliaTemp.Rows(NRigaTemp).Cells(5).FormattedValue
                        Griglia.Rows(NRigaGriglia).Cells(6).Value = GrigliaTemp.Rows(NRigaTemp).Cells(16).FormattedValue
                        Griglia.Rows(NRigaGriglia).Cells(7).Value = GrigliaTemp.Rows(NRigaTemp).Cells(1).FormattedValue


                        Griglia(1, NRigaGriglia).Style.Font = New Font("Arial", 9, FontStyle.Bold)
                        Griglia(1, NRigaGriglia).Style.ForeColor = Color.Black
                        Griglia(3, NRigaGriglia).Style.ForeColor = Color.Black
                        'Colorazione di un diverso colore gli appuntamenti creati da altre zone
                        If ZonaDestinazione.Text = GrigliaTemp.Rows(NRigaTemp).Cells(19).FormattedValue Or ZonaDestinazione.Text = "" Then 'cambia colore allo sfondo
                            Griglia(3, NRigaGriglia).Style.BackColor = Colore
                            Griglia(4, NRigaGriglia).Style.BackColor = Colore
                            Griglia(5, NRigaGriglia).Style.BackColor = Colore
                            Griglia(6, NRigaGriglia).Style.BackColor = Colore
                        Else
                            Griglia(3, NRigaGriglia).Style.BackColor = Color.LightGray
                            Griglia(4, NRigaGriglia).Style.BackColor = Color.LightGray
                            Griglia(5, NRigaGriglia).Style.BackColor = Color.LightGray
                            Griglia(6, NRigaGriglia).Style.BackColor = Color.LightGray
                        End If
                    End If
                    ' Only the first slot with a matching time is used. A later staged row with
                    ' the same start time writes over the same slot rows.
                    Exit For
                End If

            Next

        Next
        ' Restores normal error raising, so the Resume Next above does not reach code that runs
        ' after this method.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Verifica se un giorno è festivo (festività fisse oppure lunedì dell'Angelo)
    ''' </summary>
    ''' <param name="data">La data da controllare</param>
    ''' <returns>Boolean</returns>
    ''' <remarks></remarks>
    Public Shared Function GiornoFestivo(ByVal data As Date) As Boolean

        ' The year is taken only to compute that year's Easter date. The fixed holidays below
        ' compare month and day alone, so they match in any year.
        Dim Anno As Integer = data.Year
        Dim Mese As Integer = data.Month
        Dim Giorno As Integer = data.Day

        ' And binds tighter than Or, so each month/day pair is tested as a unit; for example, 2
        ' June returns True. The Easter Monday test compares the full date and time value. It
        ' matches only when data has the same time of day as the value returned by GiornoDiPasqua
        ' plus one day.
        If Mese = 1 And Giorno = 1 _
           Or Mese = 1 And Giorno = 6 _
           Or Mese = 4 And Giorno = 25 _
           Or Mese = 5 And Giorno = 1 _
           Or Mese = 6 And Giorno = 2 _
           Or Mese = 8 And Giorno = 15 _
           Or Mese = 11 And Giorno = 1 _
           Or Mese = 12 And Giorno = 8 _
           Or Mese = 12 And Giorno = 25 _
           Or Mese = 12 And Giorno = 26 _
           Or data.Equals(GiornoDiPasqua(Anno).AddDays(+1)) Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "Eventi"

    ''' <summary>
    ''' The slot rows are rebuilt first, so the reload places entries on slots that reflect the new
    ''' time range.
    ''' </summary>
    Private Sub OraInizio_ValueChanged(sender As Object, e As EventArgs)
        AggiornaIntervalloGriglia()
        CaricaAppuntamenti()
    End Sub


    Private Sub OraFine_ValueChanged(sender As Object, e As EventArgs)
        AggiornaIntervalloGriglia()
        CaricaAppuntamenti()
    End Sub

    ''' <summary>
    ''' NonAggiornareParametriIntervalli suppresses saving and reloading while the interval list is
    ''' being set in code.
    ''' </summary>
    Private Sub Intervallo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Intervallo.SelectedIndexChanged
        If NonAggiornareParametriIntervalli Then Exit Sub
        ' The setting key includes the calendar type, for example
        ' "F_CalendarioAppuntamenti_Intervallo". This keeps a separate stored interval for each
        ' type.
        ScriviVarString("F_Calendario" & TipoCalendario.Text & "_Intervallo", Intervallo.Text)
        AggiornaIntervalloGriglia()
        CaricaAppuntamenti()
    End Sub

    Private Sub Calendario_DateChanged(sender As Object, e As DateRangeEventArgs) Handles Calendario.DateChanged
        ' Moving focus back to the grid after a date is picked lets key presses such as Escape
        ' reach Griglia_KeyPress.
        Griglia.Focus()

    End Sub

    Private Sub Griglia_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        ' Resets the cursor whenever the pointer leaves a cell. A hand cursor set by the move
        ' handler therefore lasts only while the pointer stays over a clickable cell.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' In daily view only column 2 is clickable. Otherwise the clickable columns are seven
        ' columns spaced four apart, starting at column 1.
        If VisualizzazioneGiornaliera.Checked Then
            If e.ColumnIndex = 2 Then
                Me.Cursor = Cursors.Hand
            End If
        Else
            If e.ColumnIndex = 1 Or e.ColumnIndex = 5 Or e.ColumnIndex = 9 Or e.ColumnIndex = 13 Or e.ColumnIndex = 17 Or e.ColumnIndex = 21 Or e.ColumnIndex = 25 Then
                Me.Cursor = Cursors.Hand
            End If
            ' Row -1 is the column header, which is never treated as clickable in the multi-column
            ' view.
            If e.RowIndex = -1 Then
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub Griglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Griglia.KeyPress
        ' The character code is compared with Keys.Escape, which is 27, so pressing Escape clears
        ' any selection in the grid.
        Dim KeyAsc As Short = Asc(e.KeyChar)
        If KeyAsc = Keys.Escape Then
            Griglia.ClearSelection()
        End If
    End Sub

#End Region

End Class
