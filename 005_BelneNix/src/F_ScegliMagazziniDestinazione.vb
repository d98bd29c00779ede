' Lists up to 20 warehouses from the shared VMagazzini table in a grid whose third column acts as
' a 0/1 toggle. On save, the chosen flags are written into Magazzino01 to Magazzino20 for every
' article row listed in F_Magazzino's grid. Load builds the grid, and clicks on the toggle column
' flip values. Salva builds one UPDATE per article and runs them in batches of 200 plus a final
' partial batch. It then reloads the article data and closes. Several handlers clear the selection
' so no row ever stays highlighted.
Imports MySql.Data.MySqlClient

Public Class F_ScegliMagazziniDestinazione

    ''' <summary>
    ''' Guards against a double toggle: Click sets it True after flipping a cell and MouseDown
    ''' resets it, so only a Click that follows a fresh mouse press changes a value.
    ''' </summary>
    Private NoGrigliaMagazziniClick As Boolean

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_ScegliMagazziniDestinazione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        ' The icon is replaced only when the global flag says a form icon has been set.
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Magazzini ..."
        Griglia.DefaultCellStyle.Font = New Font("Arial", 09, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        CaricaGriglia()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch with three unsortable columns: code, name and selection.
    ''' </summary>
    Sub CaricaGriglia()

        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False

        Dim RigaTMP As Integer = 1
        Dim Colonnacodice As New DataGridViewTextBoxColumn
        Colonnacodice.HeaderText = "Cod."
        Colonnacodice.Width = 40
        Dim ColonnaDenominazione As New DataGridViewTextBoxColumn
        ColonnaDenominazione.HeaderText = "Denominazione"
        ColonnaDenominazione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Dim colonnaSelezione As New DataGridViewCheckBoxColumn
        colonnaSelezione.HeaderText = ""
        colonnaSelezione.DefaultCellStyle.BackColor = Color.Gainsboro
        colonnaSelezione.Width = 24
        Griglia.Columns.Insert(0, Colonnacodice)
        Griglia.Columns.Insert(1, ColonnaDenominazione)
        Griglia.Columns.Insert(2, colonnaSelezione)


        Griglia.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
        Griglia.Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable

        ' Reads VMagazzini entries 1 to 20, with column 1 as the code and column 2 as the name,
        ' and stops at the first empty code, so entries after a gap are never shown.
        For RigaTMP = 1 To 20
            If DichiarazioniGenerali.VMagazzini(RigaTMP, 1) <> "" Then
                Griglia.Rows.Add()
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = DichiarazioniGenerali.VMagazzini(RigaTMP, 1)
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = DichiarazioniGenerali.VMagazzini(RigaTMP, 2)
                ' Selection is stored as the integer 0 or 1, not as a Boolean, and the toggle and
                ' lookup functions compare against these integers.
                Griglia.Rows(Griglia.RowCount - 1).Cells(2).Value = 0
            Else
                Exit For
            End If
        Next

        Griglia.Visible = True
        Griglia.ClearSelection()

    End Sub

    ''' <summary>
    ''' These handlers keep the grid free of highlighted rows so it reads as a plain list of
    ''' toggles.
    ''' </summary>
    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.DoubleClick
        Griglia.ClearSelection()
    End Sub

    Private Sub Griglia_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.Click

        ' Any error raised while toggling is skipped silently until error handling is reset at the
        ' end.
        On Error Resume Next

        ' A toggle has already happened since the last MouseDown, so this click only clears the
        ' selection.
        If NoGrigliaMagazziniClick = True Then
            Griglia.ClearSelection()
            Exit Sub
        Else
            NoGrigliaMagazziniClick = False
        End If

        Dim PosizioneGriglia As Point = Griglia.CurrentCellAddress

        ' Only column 2 toggles: a value of 1 becomes 0, and any other value becomes 1.
        If PosizioneGriglia.X = 2 Then
            If Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).Value = 1 Then
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).Value = 0
            Else
                Griglia.Rows(Griglia.CurrentRow.Index).Cells(2).Value = 1
            End If
            NoGrigliaMagazziniClick = True
        Else
            Griglia.ClearSelection()
        End If


        On Error GoTo 0
    End Sub

    Private Sub Griglia_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseDown
        NoGrigliaMagazziniClick = False
    End Sub

    Private Sub Griglia_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Griglia.KeyDown
        ' Suppressing Enter stops the grid from moving the current cell to the next row.
        If e.KeyCode = Keys.Return Then
            e.SuppressKeyPress = True
        End If

    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' The hand cursor marks the toggle column as the only clickable part of a row.
        If e.ColumnIndex = 2 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Salva.Click

        Dim ComandoSQL As New MySqlCommand
        Dim Contatore As Integer
        Dim ComandoSQLTMP As String
        Dim ContatoreCommit, ContatoreCommitTMP As Integer

        ' Nothing is written when no warehouse is checked, and no message is shown.
        If Not AlmenoUnMagazzinoSelezionato() Then
            Exit Sub
        End If

        ' The default button is No, so pressing Enter cancels the bulk update.
        If MsgBox("Attenzione, questa operazione imposterà la situazione dei magazzini selezionata per tutti gli articoli visualizzati nell'elenco articoli. Continuare?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ComandoSQLTMP = ""
        Semaforo("Rosso")

        ' The loop runs over F_Magazzino's article grid, not this form's grid, and each article
        ' receives the same 20 flags. A code missing from this grid yields 0 for its column.
        For Contatore = 0 To F_Magazzino.Griglia.RowCount - 1
            ComandoSQLTMP = ComandoSQLTMP & "UPDATE TabellaArticoli SET  "

            ComandoSQLTMP = ComandoSQLTMP & "Magazzino01 = " & TrovaStatoSelezioneMagazzino("01") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino02 = " & TrovaStatoSelezioneMagazzino("02") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino03 = " & TrovaStatoSelezioneMagazzino("03") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino04 = " & TrovaStatoSelezioneMagazzino("04") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino05 = " & TrovaStatoSelezioneMagazzino("05") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino06 = " & TrovaStatoSelezioneMagazzino("06") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino07 = " & TrovaStatoSelezioneMagazzino("07") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino08 = " & TrovaStatoSelezioneMagazzino("08") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino09 = " & TrovaStatoSelezioneMagazzino("09") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino10 = " & TrovaStatoSelezioneMagazzino("10") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino11 = " & TrovaStatoSelezioneMagazzino("11") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino12 = " & TrovaStatoSelezioneMagazzino("12") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino13 = " & TrovaStatoSelezioneMagazzino("13") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino14 = " & TrovaStatoSelezioneMagazzino("14") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino15 = " & TrovaStatoSelezioneMagazzino("15") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino16 = " & TrovaStatoSelezioneMagazzino("16") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino17 = " & TrovaStatoSelezioneMagazzino("17") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino18 = " & TrovaStatoSelezioneMagazzino("18") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino19 = " & TrovaStatoSelezioneMagazzino("19") & ", "
            ComandoSQLTMP = ComandoSQLTMP & "Magazzino20 = " & TrovaStatoSelezioneMagazzino("20") & " "
            ' The article key is the Val of column 0's displayed text, so non-numeric text becomes
            ' 0.
            ComandoSQLTMP = ComandoSQLTMP & "WHERE Indice = " & Val(F_Magazzino.Griglia.Rows(Contatore).Cells(0).FormattedValue) & ";"
            ContatoreCommit = ContatoreCommit + 1
            ContatoreCommitTMP = ContatoreCommitTMP + 1

            ' Statements pile up in one string and are sent to the server every 200 rows. The
            ' following branch sends the leftover batch: with 450 rows, flushes happen at 200 and
            ' 400, and the remainder is 50. At row 450, ContatoreCommit is greater than 400 and
            ' ContatoreCommitTMP equals 50, so the last batch runs. When the row count is a
            ' multiple of 200, the Mod test already covers the last batch.
            If ContatoreCommit Mod 200 = 0 Then 'Vuol dire che è un multiplo di 200
                'QUI FACCIO IL COMMIT
                ComandoSQL.CommandText = ComandoSQLTMP
                ComandoSQL.Connection = ConnessioneDB

                ComandoSQL.ExecuteNonQuery()

                ComandoSQL.Dispose()

                ' Clearing the buffer and the per-batch counter lets the next batch start empty.
                ComandoSQLTMP = ""
                ContatoreCommitTMP = 0

            ElseIf ContatoreCommit > Val(F_Magazzino.Griglia.RowCount) - Val(F_Magazzino.Griglia.RowCount) Mod 200 And ContatoreCommitTMP = Val(F_Magazzino.Griglia.RowCount) Mod 200 Then
                'QUI FACCIO IL COMMIT
                ComandoSQL.CommandText = ComandoSQLTMP
                ComandoSQL.Connection = ConnessioneDB

                ComandoSQL.ExecuteNonQuery()

                ComandoSQL.Dispose()

                ComandoSQLTMP = ""
                ContatoreCommitTMP = 0
            End If

        Next Contatore

        Semaforo("Verde")
        ' Reloads the article table after the updates, before the form closes.
        Call CaricaDatasetGenericoDiAppoggio("TabellaArticoli")
        Me.Cursor = Cursors.Default
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns the 0/1 value of the first grid row whose displayed code equals CodiceTMP exactly,
    ''' for example "01". If no row matches, it returns the Integer default of 0, so that warehouse
    ''' is written as unselected.
    ''' </summary>
    Function TrovaStatoSelezioneMagazzino(ByVal CodiceTMP As String) As Integer
        Dim Contatore As Integer
        Dim StatoSelezioneMagazzinoTMP As Integer


        For Contatore = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Contatore).Cells(0).FormattedValue = CodiceTMP Then
                StatoSelezioneMagazzinoTMP = Griglia.Rows(Contatore).Cells(2).Value
                Exit For
            End If
        Next

        Return StatoSelezioneMagazzinoTMP
    End Function

    ''' <summary>
    ''' Sets every listed warehouse to selected; nothing here clears them all again.
    ''' </summary>
    Private Sub InTuttiIMagazzini_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InTuttiIMagazzini.Click
        Dim Contatore As Integer
        For Contatore = 0 To Griglia.RowCount - 1
            Griglia.Rows(Contatore).Cells(2).Value = 1
        Next
    End Sub

    ''' <summary>
    ''' Returns True as soon as any row's selection cell equals 1, and False for an empty grid.
    ''' </summary>
    Function AlmenoUnMagazzinoSelezionato() As Boolean
        Dim Contatore As Integer
        Dim StatoMagazzinoSelezionatoTMP As Boolean = False

        For Contatore = 0 To Griglia.RowCount - 1
            If Griglia.Rows(Contatore).Cells(2).Value = 1 Then
                StatoMagazzinoSelezionatoTMP = True
                Exit For
            End If
        Next

        Return StatoMagazzinoSelezionatoTMP

    End Function

End Class
