''' <summary>
''' Keeps a list of account names and passwords in a grid and stores it in the INI file named by
''' g_FileElencoAccount. On load, DimensionaGriglia builds the grid's columns and CaricaAccount
''' fills the rows, decrypting each password. On closing, SalvaAccountSuFile rewrites the file in
''' the grid's current row order, encrypting the passwords again. New entries come from the Account
''' and Password text boxes. Each row has up and down buttons to move it and an image cell to delete
''' it. The NonFareSelectionChanged flag lets the delete path keep a row highlighted, since
''' otherwise every selection is cleared at once.
''' </summary>
Public Class F_UtentiAccesso
    ''' <summary>
    ''' Set only while the delete confirmation is showing, so that Griglia_SelectionChanged leaves
    ''' the highlighted row alone.
    ''' </summary>
    Dim NonFareSelectionChanged As Boolean


    Private Sub F_UtentiAccesso_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call SalvaAccountSuFile()
    End Sub

    Private Sub F_UtentiAccesso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        ' Centres the form vertically on the primary screen, then raises it by 50 pixels; for
        ' example, a working area 1040 high and a form 400 high give 520 - 200 - 50 = 270.
        Top = Screen.PrimaryScreen.WorkingArea.Height / 2 - Me.Height / 2 - 50
        ' The icon is stored in shared globals, so once any form has loaded it, later forms reuse
        ' it even if the file is gone.
        If IO.File.Exists(Application.StartupPath & "\icona.ico") = True Then
            g_IconaForm = New Icon(Application.StartupPath & "\icona.ico")
            g_IconaFormImposta = True
        End If
        If g_IconaFormImposta = True Then Icon = g_IconaForm
        Call DimensionaGriglia()
        ' The columns must exist before CaricaAccount writes into Cells(0) and Cells(1).
        If IO.File.Exists(g_FileElencoAccount) = True Then Call CaricaAccount()
    End Sub

    Public Sub CaricaAccount()
        If IO.File.Exists(g_FileElencoAccount) = False Then Exit Sub
        'visualizza l'elenco degli account dal file
        Dim I As Integer
        ' Keys are numbered from 1, matching SalvaAccountSuFile's I + 1, and reading stops at the
        ' first missing or empty AccountN; an account saved after such a gap is never loaded.
        For I = 1 To 1000
            If LeggiSuIni(g_FileElencoAccount, "ElencoAccount", "Account" & I, "", False) <> "" Then
                Griglia.Rows.Add()
                Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = LeggiSuIni(g_FileElencoAccount, "ElencoAccount", "Account" & I, "", False)
                Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = DecriptaStringa(Trim(LeggiSuIni(g_FileElencoAccount, "ElencoAccount", "PasswordAccount" & I, "", False)))
            Else
                Exit For
            End If
        Next
    End Sub


    Public Sub SalvaAccountSuFile()
        ' Deleting first stops stale keys from surviving: if the file held five accounts and the
        ' grid now has three, Account4 and Account5 would otherwise stay and reappear on the next
        ' load.
        If IO.File.Exists(g_FileElencoAccount) = True Then IO.File.Delete(g_FileElencoAccount)
        Dim I As Integer
        For I = 0 To Griglia.RowCount - 1
            ScriviSuIni(g_FileElencoAccount, "ElencoAccount", "Account" & I + 1, Trim(Griglia.Rows(I).Cells(0).FormattedValue), False)
            ScriviSuIni(g_FileElencoAccount, "ElencoAccount", "PasswordAccount" & I + 1, CriptaStringa(Trim(Griglia.Rows(I).Cells(1).FormattedValue)), False)
        Next
    End Sub

    Public Sub DimensionaGriglia()
        ' Removing every column also drops every row, so this both builds an empty grid and serves
        ' as the "clear all" of CancellaTutti_Click.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()
        Griglia.AutoGenerateColumns = False
        Dim Colonna1 As New DataGridViewTextBoxColumn
        Colonna1.HeaderText = "Account"
        ' Each column takes the width of the matching input box.
        Colonna1.Width = Account.Width

        Dim Colonna2 As New DataGridViewTextBoxColumn
        Colonna2.HeaderText = "Password"
        Colonna2.Width = Password.Width

        'pulsanti di ordinamento
        Dim Colonna4 As New DataGridViewButtonColumn
        Colonna4.Text = "↑"
        Colonna4.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        Colonna4.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
        Colonna4.DataPropertyName = ""
        Colonna4.UseColumnTextForButtonValue = True
        Colonna4.HeaderText = ""
        Colonna4.Name = ""
        Colonna4.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna4.Width = 20
        Dim Colonna5 As New DataGridViewButtonColumn
        Colonna5.Text = "↓"
        Colonna5.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        Colonna5.DefaultCellStyle.ForeColor = Color.FromArgb(64, 64, 64)
        Colonna5.DataPropertyName = ""
        Colonna5.UseColumnTextForButtonValue = True
        Colonna5.HeaderText = ""
        Colonna5.Name = ""
        Colonna5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Colonna5.Width = 20
        'immagine rimozione
        Dim Colonna6 As New DataGridViewImageColumn()
        Colonna6.Image = PulsantePerImmagine.Image
        Colonna6.Width = 25
        Colonna6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Column indexes fixed here are used by number elsewhere: 0 account, 1 password, 2 up, 3
        ' down, 4 delete.
        Griglia.Columns.Insert(0, Colonna1)
        Griglia.Columns.Insert(1, Colonna2)
        Griglia.Columns.Insert(2, Colonna4)
        Griglia.Columns.Insert(3, Colonna5)
        Griglia.Columns.Insert(4, Colonna6)

        Dim I As Integer
        For I = 0 To Griglia.ColumnCount - 1
            ' With header sorting off, row order changes only through the arrow buttons, and that
            ' order is what gets saved.
            Griglia.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    Private Sub Inserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Inserisci.Click
        ' A blank or all-space account is rejected before the duplicate check.
        If Trim(Account.Text) = "" Then MsgBox("Valorizzare l'account!", MsgBoxStyle.Critical) : Account.Focus() : Exit Sub
        If EsistenzaVoce() = True Then
            MsgBox("Elemento già esistente!", MsgBoxStyle.Critical)
            Griglia.ClearSelection()
            Exit Sub
        End If
        Griglia.Rows.Add()
        Griglia.Rows(Griglia.RowCount - 1).Cells(0).Value = Account.Text
        Griglia.Rows(Griglia.RowCount - 1).Cells(1).Value = Password.Text
        Account.Text = ""
        Password.Text = ""
        Griglia.ClearSelection()
        Account.Focus()
    End Sub

    ''' <summary>
    ''' Returns False by default when no row's first cell equals the trimmed Account text.
    ''' </summary>
    Public Function EsistenzaVoce() As Boolean
        Dim I As Integer
        For I = 0 To Griglia.RowCount - 1
            If Griglia.Rows(I).Cells(0).FormattedValue = Trim(Account.Text) Then EsistenzaVoce = True : Exit Function
        Next
    End Function

 
    Private Sub Account_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Account.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Password.Focus()
        End If
        ' Recomputes Handled so that only Enter is swallowed and every other key reaches the box.
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Password_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Password.KeyPress
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            ' Inserisci_Click ignores its arguments, so any sender and event object will do here.
            Call Inserisci_Click("", AcceptButton)
        End If
        e.Handled = Convert.ToInt32(e.KeyChar) = 13
    End Sub

    Private Sub Griglia_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    Private Sub Griglia_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Griglia.CellMouseMove
        ' Shows the hand cursor over the up, down and delete columns.
        If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Or e.ColumnIndex = 4 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Griglia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Griglia.Click
        ' Errors are skipped, for example when the click lands where CurrentRow is Nothing.
        On Error Resume Next
        With Griglia
            If .CurrentCellAddress.X = 4 Then
                ' Setting the flag lets the row stay highlighted while the Yes/No box is open; No
                ' is the default button.
                NonFareSelectionChanged = True
                .Rows(.CurrentRow.Index).Selected = True
                If MsgBox("Cancellare l'elemento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then .Rows.RemoveAt(.CurrentRow.Index)
                NonFareSelectionChanged = False
                .ClearSelection()
            End If
        End With

        On Error GoTo 0
    End Sub

    Private Sub Griglia_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        Dim VC, VE As String, RigaPiena As Integer
        On Error Resume Next

        With Griglia
            ' Moving up, traced with rows [A,B,C,D] and C at index 2: an empty row is inserted at
            ' 1, C shifts to index 3, its values are copied into index 1, and index 3 is removed,
            ' leaving [A,C,B,D].
            If .CurrentCellAddress.X = 2 Then
                RigaPiena = .CurrentRow.Index
                If RigaPiena > 0 Then
                    .Rows.Insert(RigaPiena - 1, 1)

                    VC = .Rows(RigaPiena + 1).Cells(0).FormattedValue
                    VE = .Rows(RigaPiena + 1).Cells(1).FormattedValue
                    .Rows.RemoveAt(RigaPiena + 1)
                    .Rows(RigaPiena - 1).Cells(0).Value = VC
                    .Rows(RigaPiena - 1).Cells(1).Value = VE
                End If
            End If

            ' Moving down, traced with B at index 1: an empty row is inserted at 1, so B shifts to
            ' 2 and C to 3; C is copied into index 1 and removed, leaving [A,C,B,D]. This is the
            ' same as swapping B with the row below it.
            If .CurrentCellAddress.X = 3 Then
                RigaPiena = .CurrentRow.Index
                If RigaPiena < .RowCount - 1 Then
                    .Rows.Insert(RigaPiena, 1)
                    VC = .Rows(RigaPiena + 2).Cells(0).FormattedValue
                    VE = .Rows(RigaPiena + 2).Cells(1).FormattedValue
                    .Rows.RemoveAt(RigaPiena + 2)
                    .Rows(RigaPiena).Cells(0).Value = VC
                    .Rows(RigaPiena).Cells(1).Value = VE
                End If
            End If
            .ClearSelection()
        End With
        On Error GoTo 0
    End Sub

    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        ' Unless a delete is in progress, any selection is cleared at once, so rows never stay
        ' highlighted.
        If NonFareSelectionChanged = True Then Exit Sub
        With Griglia
            .ClearSelection()
        End With
    End Sub

    Private Sub CancellaTutti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancellaTutti.Click
        ' Rebuilding the grid empties it; the file is rewritten from the empty grid when the form
        ' closes.
        If MsgBox("Cancellare tutti gli elementi?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then DimensionaGriglia()
    End Sub
End Class
