' Lets the user build a list of articles to move from a source warehouse to a destination
' warehouse in the GrigliaSpostamento grid, either one code at a time or in bulk from a filtered
' query. Grid columns are fixed by position: 0 code, 1 description, 2 unit, 3 quantity, 4 source
' warehouse, 5 destination warehouse, 6 delete image. Typing a code runs CellEndEdit, which checks
' for duplicates with TrovatoArticoloGiaInDocumento, fills the row with InserisciArticoloInRiga
' and falls back to the additional-code lookup in EsistenzaCodiceCodiceABarre. Focus moves after
' an edit are handed to TimerColonnaQta, which reads the shared RimaniInCodice flag. CellEnter
' records ValoreCellaRighe and CellaModificata, and CellEndEdit reads them later.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Data

Partial Public Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs after CellEndEdit has returned, so the grid is no longer ending an edit when the
    ''' current cell is changed. With RimaniInCodice False it jumps to the quantity column (3) of
    ''' the same row. With RimaniInCodice True it clears the row and puts the cursor back on the
    ''' code column. It then resets the flag so the next tick defaults to the quantity column.
    ''' </summary>
    Private Sub TimerColonnaQta_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerColonnaQta.Tick
        If RimaniInCodice = False Then
            GrigliaSpostamento.Focus()
            GrigliaSpostamento.CurrentCell = GrigliaSpostamento(3, GrigliaSpostamento.CurrentRow.Index)
        Else
            GrigliaSpostamento.Focus()
            PulisciRiga(GrigliaSpostamento.CurrentRow.Index)
            GrigliaSpostamento.CurrentCell = GrigliaSpostamento(0, GrigliaSpostamento.CurrentRow.Index)
            RimaniInCodice = False
        End If


        ' The timer is stopped here so each Start in CellEndEdit produces exactly one deferred
        ' focus move.
        TimerColonnaQta.Stop()
    End Sub

    ''' <summary>
    ''' Blanks every column except the last, so the image that RowsAdded puts in the last column
    ''' stays on the row.
    ''' </summary>
    Public Sub PulisciRiga(ByVal NumeroRiga As Integer)
        For i = 0 To GrigliaSpostamento.ColumnCount - 2
            GrigliaSpostamento.Rows(NumeroRiga).Cells(i).Value = ""
        Next
    End Sub

    ''' <summary>
    ''' Returns True when CodiceArticolo, or the main code it maps to through the additional codes,
    ''' is already used by another row. The row being edited (NumeroRiga) is skipped. The last grid
    ''' row is skipped too, because both loops stop at RowCount - 2.
    ''' </summary>
    Public Function TrovatoArticoloGiaInDocumento(ByVal CodiceArticolo As String, ByVal NumeroRiga As Integer) As Boolean
        Dim Trovato As Boolean = False

        ' When the NonFareControlloEsistenzaArticoloRipetuto setting is on, every code is accepted
        ' without scanning the grid.
        If NonFareControlloEsistenzaArticoloRipetuto = True Then
            Return Trovato
        End If

        For i = 0 To GrigliaSpostamento.RowCount - 2
            If i <> NumeroRiga Then
                If GrigliaSpostamento.Rows(i).Cells(0).Value <> "" Then
                    ' Comparison is case-insensitive, so "abc01" typed in one row matches "ABC01"
                    ' already in another.
                    If UCase(CodiceArticolo) = UCase(ConvertiInStringa(GrigliaSpostamento.Rows(i).Cells(0).Value)) Then
                        Trovato = True
                        Exit For
                    End If
                End If
            End If
        Next

        ' Second pass: the typed value may be an additional code, for example a barcode. If it
        ' resolves to main code "ABC01" and another row already holds "ABC01", this is still a
        ' duplicate. The lookup result is not upper-cased, so this match depends on the case in
        ' which the main code is stored.
        If Trovato = False Then
            For i = 0 To GrigliaSpostamento.RowCount - 2
                If i <> NumeroRiga Then
                    If GrigliaSpostamento.Rows(i).Cells(0).Value <> "" Then
                        If EsistenzaCodiceCodiceABarre(CodiceArticolo) = UCase(ConvertiInStringa(GrigliaSpostamento.Rows(i).Cells(0).Value)) Then
                            Trovato = True
                            Exit For
                        End If
                    End If
                End If
            Next
        End If

        Return Trovato
    End Function

    ''' <summary>
    ''' Looks up an additional code in the in-memory TabellaArticoli of DataSetGenericoDiAppoggio
    ''' and returns the main Codice of the first matching article, or "" when nothing matches.
    ''' </summary>
    Public Function EsistenzaCodiceCodiceABarre(ByVal CodiceArticolo As String) As String
        Dim ArticoliTrovati() As DataRow
        Dim Trovato As DataRow
        Dim Valore As String = ""

        ' CodiciAggiuntivi holds codes separated by pipes, and the pattern '%|code|%' matches only
        ' a whole element. For "|111|222|", the code 222 matches but 22 does not. The code is
        ' escaped for LIKE before it is concatenated into the pattern.
        ArticoliTrovati = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(CodiceArticolo) & "|%'")

        If ArticoliTrovati.Count > 0 Then
            For Each Trovato In ArticoliTrovati
                ' When several articles share the same additional code, only the first row
                ' returned by Select is used.
                Valore = Trovato("Codice")

                Exit For
            Next
        Else
            Valore = ""
        End If

        Return Valore
    End Function

    ''' <summary>
    ''' Reads the article from the database and fills columns 0 to 5 of row Riga. It returns True
    ''' only when an active article of type 'Articolo' with that exact Codice exists and is enabled
    ''' for the source warehouse.
    ''' </summary>
    Public Function InserisciArticoloInRiga(ByVal Codice As String, ByVal Riga As Integer, ByVal Tipologia As String) As Boolean
        ' Runtime errors are skipped one statement at a time, so CalcolaTotali and the return are
        ' still reached after a failure.
        On Error Resume Next

        Dim P_Comando As New MySqlCommand
        Dim P_Ok As Boolean
        Dim P_Ris As MySqlDataReader

        ' The warehouse code is part of the column name, so the source warehouse field picks which
        ' Magazzino flag column is filtered. Only the article code itself goes in as a parameter.
        g_Comando = "Select * From TabellaArticoli WHERE ArticoloAttivo = 1 and Tipologia = 'Articolo' and Magazzino" & CodiceMagazzinoPartenza.Text & " = 1 and Codice = @Codice"

        P_Comando.CommandText = g_Comando
        P_Comando.Connection = ConnessioneDB
        P_Comando.Parameters.AddWithValue("@Codice", Codice)
        P_Ris = P_Comando.ExecuteReader()

        If P_Ris.HasRows = True Then
            P_Ok = True
            P_Ris.Read()

            GrigliaSpostamento.Rows(Riga).Cells(0).Value = P_Ris("Codice")
            GrigliaSpostamento.Rows(Riga).Cells(1).Value = P_Ris("Descrizione")
            GrigliaSpostamento.Rows(Riga).Cells(2).Value = P_Ris("UM")
            ' The quantity is either the current stock in the source warehouse or the proposed
            ' quantity typed by the user. A NULL stock value is shown as a formatted zero.
            If InserisciGiacenzaArticolo.Checked = True Then
                If IsDBNull(P_Ris("TabellaArticoli.Qta" & CodiceMagazzinoPartenza.Text)) = False Then
                    GrigliaSpostamento.Rows(Riga).Cells(3).Value = FormatNumber(P_Ris("TabellaArticoli.Qta" & CodiceMagazzinoPartenza.Text), g_DecimaliQta)
                Else
                    GrigliaSpostamento.Rows(Riga).Cells(3).Value = FormatNumber(0, g_DecimaliQta)
                End If
            Else
                GrigliaSpostamento.Rows(Riga).Cells(3).Value = FormatNumber(ConvertiInNumero(QtaProposta.Text), g_DecimaliQta)
            End If

            ' Both warehouse columns show "code - description", using the current source and
            ' destination fields.
            GrigliaSpostamento.Rows(Riga).Cells(4).Value = CodiceMagazzinoPartenza.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzinoPartenza.Text)
            GrigliaSpostamento.Rows(Riga).Cells(5).Value = CodiceMagazzinoArrivo.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzinoArrivo.Text)


        Else
            P_Ok = False

        End If

        P_Ris.Close()

        ' Totals are recalculated whether or not the article was found.
        CalcolaTotali()

        On Error GoTo 0
        Return P_Ok

    End Function

    ''' <summary>
    ''' Handles the end of an edit. For the code column it validates and fills the row. For the
    ''' quantity column it normalises the number. For both it truncates over-long text.
    ''' </summary>
    Private Sub GrigliaSpostamento_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaSpostamento.CellEndEdit
        Dim f_i As Integer = 0
        Dim ArticoloTrovatoFinale As String = ""
        On Error Resume Next

        If e.ColumnIndex = 0 Then
            ' f_i is the maximum text length kept in the edited cell: 30 for the code, and 15 for
            ' the quantity (set below). It stays 0 for other columns, which are never truncated.
            f_i = 30
            If GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).Value <> "" Then
                ' The lookup runs again only when the text differs from the value captured in
                ' CellEnter, or when CellaModificata is set. This keeps the article from being
                ' reloaded when the user just tabs through the cell.
                If ValoreCellaRighe <> GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).FormattedValue Or CellaModificata = True Then
                    If TrovatoArticoloGiaInDocumento(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).Value, GrigliaSpostamento.CurrentRow.Index) = False Then
                        ' First try the typed text as a main code. If that fails, try it as an
                        ' additional code. When that succeeds, the cell is replaced with the main
                        ' code and the row is filled again, so the grid always shows the main
                        ' code.
                        If InserisciArticoloInRiga(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, GrigliaSpostamento.CurrentRow.Index, TrovaDatiArticolo(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                            ArticoloTrovatoFinale = EsistenzaCodiceCodiceABarre(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).Value)
                            If ArticoloTrovatoFinale <> "" Then
                                GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).Value = ArticoloTrovatoFinale
                                InserisciArticoloInRiga(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, GrigliaSpostamento.CurrentRow.Index, TrovaDatiArticolo(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                TimerColonnaQta.Start()
                            Else
                                ' An unknown code makes the timer clear the row and return the
                                ' cursor to the code column.
                                RimaniInCodice = True
                                TimerColonnaQta.Start()
                            End If
                        End If
                    Else
                        ' A duplicate is only a warning: on Yes, the same lookup sequence runs. On
                        ' No, the row is cleared through the timer.
                        If MsgBox("Attenzione, l'articolo è già presente, inserirlo ugualmente?", MsgBoxStyle.Question + vbYesNo) = vbYes Then
                            If InserisciArticoloInRiga(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, GrigliaSpostamento.CurrentRow.Index, TrovaDatiArticolo(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                                ArticoloTrovatoFinale = EsistenzaCodiceCodiceABarre(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).Value)
                                If ArticoloTrovatoFinale <> "" Then
                                    GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).Value = ArticoloTrovatoFinale
                                    InserisciArticoloInRiga(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, GrigliaSpostamento.CurrentRow.Index, TrovaDatiArticolo(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                    TimerColonnaQta.Start()
                                Else
                                    ' In this branch the row is cleared and the cursor is placed
                                    ' straight away, without going through the timer.
                                    PulisciRiga(GrigliaSpostamento.CurrentRow.Index)
                                    GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(0).Value = ""
                                    GrigliaSpostamento.CurrentCell = GrigliaSpostamento(0, GrigliaSpostamento.CurrentRow.Index)
                                End If
                            Else
                                TimerColonnaQta.Start()
                            End If
                        Else
                            RimaniInCodice = True
                            TimerColonnaQta.Start()
                        End If
                    End If
                End If
            End If
        End If

        ' Errors in the quantity formatting below are not suppressed.
        On Error GoTo 0
        If e.ColumnIndex = 3 Then
            ' Reformats the typed quantity with g_DecimaliQta decimals. A value that converts to
            ' zero is then shown as an empty cell rather than as a zero.
            GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value), g_DecimaliQta)

            If ConvertiInNumeroPerDB(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then
                GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
            f_i = 15

            CalcolaTotali()
        End If
        On Error Resume Next

        If f_i <> 0 Then
            ' Text of 30 or more characters in the code column is cut to its first 30. For
            ' example, a 35-character code keeps only characters 1 to 30. The quantity column is
            ' cut the same way at 15.
            If GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue.Length >= f_i Then
                GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).Value = Mid(GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue, 1, f_i)
            End If
        End If

        On Error GoTo 0
        ' KeyPreview is True only between CellEnter and CellEndEdit, so the form sees keystrokes
        ' only while a grid cell is active.
        KeyPreview = False
    End Sub

    Private Sub GrigliaSpostamento_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaSpostamento.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The cursor shows which columns react: an I-beam over the editable code and quantity columns,
    ''' and a hand over the warehouse and delete columns.
    ''' </summary>
    Private Sub GrigliaSpostamento_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaSpostamento.CellMouseMove

        Select Case e.ColumnIndex
            Case 0, 3
                Me.Cursor = Cursors.IBeam
            Case 4, 5, 6
                Me.Cursor = Cursors.Hand
            Case Else
                If Me.Cursor <> Cursors.Default Then
                    Me.Cursor = Cursors.Default
                End If
        End Select

    End Sub

    ''' <summary>
    ''' A click on column 6 deletes the current row after confirmation. The last grid row cannot be
    ''' deleted, and neither can the only row. Selection is cleared at the end in every case, so
    ''' highlighting only lasts while the question is shown.
    ''' </summary>
    Private Sub GrigliaSpostamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaSpostamento.Click
        If GrigliaSpostamento.CurrentCellAddress.X = 6 Then
            If GrigliaSpostamento.RowCount > 1 And GrigliaSpostamento.CurrentRow.Index <> GrigliaSpostamento.RowCount - 1 Then
                GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Selected = True
                If MsgBox("Cancellare l'articolo selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = vbYes Then
                    GrigliaSpostamento.Rows.RemoveAt(GrigliaSpostamento.CurrentRow.Index)
                    ' Removing a row does not raise CellValueChanged, so the modified flag is set
                    ' explicitly.
                    Modificato = True
                End If
                GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Selected = False
            Else
                GrigliaSpostamento.ClearSelection()
            End If
        End If
        GrigliaSpostamento.ClearSelection()
    End Sub

    Private Sub GrigliaSpostamento_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrigliaSpostamento.RowsAdded

        On Error Resume Next
        ' The delete image goes into the grid's last row, not into e.RowIndex. Errors, for example
        ' when column 6 does not exist yet, are ignored.
        GrigliaSpostamento.Rows(GrigliaSpostamento.RowCount - 1).Cells(6).Value = PulsantePerImmagine.Image
        On Error GoTo 0
    End Sub

    Private Sub GrigliaSpostamento_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaSpostamento.CellValueChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Captures the state that CellEndEdit later compares against: the row index, a reset
    ''' CellaModificata, and the cell's formatted value. The value is not captured for the image
    ''' column.
    ''' </summary>
    Private Sub GrigliaSpostamento_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaSpostamento.CellEnter
        KeyPreview = True

        RigaAttuale = GrigliaSpostamento.CurrentCell.RowIndex

        CellaModificata = False

        If e.ColumnIndex <> 6 Then
            ValoreCellaRighe = GrigliaSpostamento.Rows(GrigliaSpostamento.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue
        End If

    End Sub

    ''' <summary>
    ''' Replaces the grid contents with every active article of type 'Articolo' enabled for the
    ''' source warehouse. The list is narrowed by the optional Campo1 to Campo4 filters and the
    ''' optional minimum-stock filter.
    ''' </summary>
    Private Sub InserisciArticoliInGriglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InserisciArticoliInGriglia.Click
        Dim P_Comando As New MySqlCommand

        Dim P_Ris As MySqlDataReader


        Dim P_Contatore As Integer
        Dim P_Totale As Integer

        Dim g As Integer ' Indice della riga in griglia
        Dim QtaProposta As Double
        Dim SqlPerRiempireGriglia As String

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        ' Moving stock within the same warehouse is refused before any query runs.
        If CodiceMagazzinoPartenza.Text = CodiceMagazzinoArrivo.Text Then
            MsgBox("Attenzione il magazzino di arrivo non può corrispondere con quello di partenza!", MsgBoxStyle.Critical)
            MagazzinoArrivo.Focus()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        P_Totale = 0

        ' A count query with the same filters as the fill query sets the progress bar maximum, so
        ' each loaded row advances the bar by one.
        g_Comando = "Select  count(*) as TotaleArticoli From TabellaArticoli WHERE ArticoloAttivo = 1 and Tipologia = 'Articolo' and TabellaArticoli.Magazzino" & CodiceMagazzinoPartenza.Text & " = 1 "
        If Campo1.Text <> "" Then g_Comando = g_Comando & " and TabellaArticoli.Campo1 = @Campo1 "
        If Campo2.Text <> "" Then g_Comando = g_Comando & " and TabellaArticoli.Campo2 = @Campo2 "
        If Campo3.Text <> "" Then g_Comando = g_Comando & " and TabellaArticoli.Campo3 = @Campo3 "
        If Campo4.Text <> "" Then g_Comando = g_Comando & " and TabellaArticoli.Campo4 = @Campo4 "

        If AbilitaArticoliConQtaMaggioreDi.Checked = True Then
            g_Comando = g_Comando & " and TabellaArticoli.QtaMagazzino" & CodiceMagazzinoPartenza.Text & " > " & ConvertiInNumero(ArticoliConQtaMaggioreDi.Text) & " "
        End If

        P_Comando.CommandText = g_Comando
        P_Comando.Connection = ConnessioneDB
        ' All four parameters are always added. Parameters whose placeholder was not appended to
        ' the SQL are not referenced by the query.
        P_Comando.Parameters.AddWithValue("@Campo1", Campo1.Text)
        P_Comando.Parameters.AddWithValue("@Campo2", Campo2.Text)
        P_Comando.Parameters.AddWithValue("@Campo3", Campo3.Text)
        P_Comando.Parameters.AddWithValue("@Campo4", Campo4.Text)
        P_Ris = P_Comando.ExecuteReader()

        If P_Ris.HasRows = True Then

            P_Ris.Read()

            If IsDBNull(P_Ris("TotaleArticoli")) = False Then
                P_Totale = P_Ris("TotaleArticoli")
            End If
        End If
        P_Ris.Close()

        ProgressBarMenu.Maximum = P_Totale
        ProgressBarMenu.Value = 0


        ' The fill query repeats the filters of the count query. If they drift apart, the progress
        ' bar maximum no longer matches the number of rows.
        SqlPerRiempireGriglia = "Select QtaMagazzino" & CodiceMagazzinoPartenza.Text & ", Codice, Descrizione, UM From TabellaArticoli WHERE ArticoloAttivo = 1 and Tipologia = 'Articolo' and Magazzino" & CodiceMagazzinoPartenza.Text & " = 1 "
        If Campo1.Text <> "" Then SqlPerRiempireGriglia = SqlPerRiempireGriglia & " and Campo1 = @Campo1 "
        If Campo2.Text <> "" Then SqlPerRiempireGriglia = SqlPerRiempireGriglia & " and Campo2 = @Campo2 "
        If Campo3.Text <> "" Then SqlPerRiempireGriglia = SqlPerRiempireGriglia & " and Campo3 = @Campo3 "
        If Campo4.Text <> "" Then SqlPerRiempireGriglia = SqlPerRiempireGriglia & " and Campo4 = @Campo4 "

        If AbilitaArticoliConQtaMaggioreDi.Checked = True Then
            SqlPerRiempireGriglia = SqlPerRiempireGriglia & " and QtaMagazzino" & CodiceMagazzinoPartenza.Text & " > " & ConvertiInNumero(ArticoliConQtaMaggioreDi.Text) & " "
        End If

        ' Leaves only one row in the grid, so g starts at 0 and tracks the index of each row added
        ' by Rows.Add below.
        GrigliaSpostamento.RowCount = 1

        QtaProposta = ConvertiInNumero(Me.QtaProposta.Text)

        P_Comando.CommandText = SqlPerRiempireGriglia
        P_Comando.Connection = ConnessioneDB
        ' The same command object is reused, so the Campo parameters added for the count query are
        ' still bound.
        P_Ris = P_Comando.ExecuteReader()

        P_Contatore = 0

        If P_Ris.HasRows = True Then

            While P_Ris.Read = True
                P_Contatore = P_Contatore + 1

                GrigliaSpostamento.Rows.Add()

                GrigliaSpostamento.Rows(g).Cells(0).Value = P_Ris("Codice")
                GrigliaSpostamento.Rows(g).Cells(1).Value = P_Ris("Descrizione")
                GrigliaSpostamento.Rows(g).Cells(2).Value = P_Ris("UM")
                ' Unlike InserisciArticoloInRiga, a NULL stock value gives an empty cell here.
                ' Zero quantities, whether from stock or from the proposed quantity, are blanked
                ' by the check that follows.
                If InserisciGiacenzaArticolo.Checked = True Then
                    If IsDBNull(P_Ris("QtaMagazzino" & CodiceMagazzinoPartenza.Text)) = False Then
                        GrigliaSpostamento.Rows(g).Cells(3).Value = FormatNumber(P_Ris("QtaMagazzino" & CodiceMagazzinoPartenza.Text), g_DecimaliQta)
                    Else
                        GrigliaSpostamento.Rows(g).Cells(3).Value = ""
                    End If
                Else
                    GrigliaSpostamento.Rows(g).Cells(3).Value = FormatNumber(QtaProposta, g_DecimaliQta)
                End If
                If GrigliaSpostamento.Rows(g).Cells(3).Value = FormatNumber(0, g_DecimaliQta) Then
                    GrigliaSpostamento.Rows(g).Cells(3).Value = ""
                End If
                GrigliaSpostamento.Rows(g).Cells(4).Value = CodiceMagazzinoPartenza.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzinoPartenza.Text)
                GrigliaSpostamento.Rows(g).Cells(5).Value = CodiceMagazzinoArrivo.Text & " - " & TrovaDescrizioneCodiceMagazzino(CodiceMagazzinoArrivo.Text)

                g = g + 1

                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
                ProgressBarMenu.Refresh()

            End While
        End If

        P_Ris.Close()

        CalcolaTotali()

        ProgressBarMenu.Value = 0
        ProgressBarMenu.Refresh()

        Me.Cursor = Cursors.Default

        GrigliaSpostamento.ClearSelection()

        MsgBox("Inserimento articoli eseguito!", MsgBoxStyle.Information)

    End Sub

    ''' <summary>
    ''' Turns a typed period (46) into a comma (44), so the numeric keypad's decimal key enters the
    ''' comma decimal separator.
    ''' </summary>
    Private Sub QtaProposta_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QtaProposta.KeyPress
        Dim Carattere As Short

        Carattere = Asc(e.KeyChar)
        If Carattere = 46 Then
            e.KeyChar = Chr(44)
        End If
    End Sub

    ''' <summary>
    ''' A proposed quantity of zero or less, or above 100000, is reset to 1 formatted with
    ''' g_DecimaliQta decimals. For example, "0" or "250000" becomes 1.
    ''' </summary>
    Private Sub QtaProposta_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles QtaProposta.LostFocus
        If ConvertiInNumero(QtaProposta.Text) <= 0 Or ConvertiInNumero(QtaProposta.Text) > 100000 Then
            QtaProposta.Text = FormatNumber(ConvertiInNumero("1"), g_DecimaliQta)
        End If
    End Sub

    Private Sub QtaProposta_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles QtaProposta.GotFocus
        QtaProposta.SelectAll()
    End Sub

    ''' <summary>
    ''' The minimum-stock value can only be edited while its checkbox is ticked, and the bulk insert
    ''' applies the threshold only in that case.
    ''' </summary>
    Private Sub AbilitaArticoliConQtaMaggioreDi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbilitaArticoliConQtaMaggioreDi.CheckedChanged
        ArticoliConQtaMaggioreDi.Enabled = AbilitaArticoliConQtaMaggioreDi.Checked
    End Sub

    Private Sub ArticoliConQtaMaggioreDi_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticoliConQtaMaggioreDi.GotFocus
        ArticoliConQtaMaggioreDi.SelectAll()
    End Sub

    Private Sub ArticoliConQtaMaggioreDi_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ArticoliConQtaMaggioreDi.KeyPress
        Dim Carattere As Short

        Carattere = Asc(e.KeyChar)
        If Carattere = 46 Then
            e.KeyChar = Chr(44)
        End If
    End Sub

    ''' <summary>
    ''' Normalises the threshold to a formatted number when focus leaves the box. The bulk insert
    ''' converts this text back with ConvertiInNumero before putting it into the SQL.
    ''' </summary>
    Private Sub ArticoliConQtaMaggioreDi_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticoliConQtaMaggioreDi.LostFocus
        ArticoliConQtaMaggioreDi.Text = FormatNumber(ConvertiInNumero(ArticoliConQtaMaggioreDi.Text), g_DecimaliQta)
    End Sub
End Class
