' Edits the entries of one drop-down list, stored in TabellaDatiCombo under g_RiferimentoCombo.
' Load builds a four-column grid and reads the stored entries in NumeroRiga order. Adding, moving,
' deleting and clearing entries change only the grid. When the form closes, every stored row for
' that reference is replaced with the grid's contents, numbered from 1.
Imports MySql.Data.MySqlClient

''' <summary>
''' Modifica delle voci di un elenco a discesa, salvate in TabellaDatiCombo con
''' RiferimentoCombo = g_RiferimentoCombo e NumeroRiga nell'ordine della griglia. Il chiamante
''' imposta LabelTitolo e g_RiferimentoCombo, apre con ShowDialog e poi ricarica la sua combo.
''' </summary>
Public Class F_DatiCombo

    Private Sub F_DatiCombo_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If

        DimensionaGriglia()
        CaricaVoci()

    End Sub

    Private Sub F_DatiCombo_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The list is saved on every close, as in the other list editors.
        SalvaVoci()
    End Sub

    Sub DimensionaGriglia()

        ' The grid is unbound and emptied of rows and columns, so every call rebuilds it from
        ' nothing.
        Griglia.DataSource = Nothing
        Griglia.Rows.Clear()
        Griglia.Columns.Clear()

        Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaSu As New DataGridViewButtonColumn
        ColonnaSu.Text = "↑"
        ColonnaSu.UseColumnTextForButtonValue = True
        ColonnaSu.Width = 22

        Dim ColonnaGiu As New DataGridViewButtonColumn
        ColonnaGiu.Text = "↓"
        ColonnaGiu.UseColumnTextForButtonValue = True
        ColonnaGiu.Width = 22

        Dim ColonnaElimina As New DataGridViewButtonColumn
        ColonnaElimina.Text = "X"
        ColonnaElimina.UseColumnTextForButtonValue = True
        ColonnaElimina.Width = 22

        ' Positions used by the handlers: 0 description, 1 up, 2 down, 3 delete.
        Griglia.Columns.Insert(0, ColonnaDescrizione)
        Griglia.Columns.Insert(1, ColonnaSu)
        Griglia.Columns.Insert(2, ColonnaGiu)
        Griglia.Columns.Insert(3, ColonnaElimina)

        ' Sorting is turned off because the row order is the saved order, and a header click would
        ' change it.
        For Indice As Integer = 0 To Griglia.ColumnCount - 1
            Griglia.Columns(Indice).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    Sub CaricaVoci()

        Dim Comando As New MySqlCommand
        Dim Riga As MySqlDataReader

        Comando.CommandText = "Select * From TabellaDatiCombo Where RiferimentoCombo = @RiferimentoCombo ORDER BY NumeroRiga"
        Comando.Parameters.AddWithValue("@RiferimentoCombo", g_RiferimentoCombo)
        Comando.Connection = ConnessioneDB
        Riga = Comando.ExecuteReader()
        While Riga.Read
            ' Entries with a null description are not loaded, so the next save leaves them out.
            If Not IsDBNull(Riga.Item("Descrizione")) Then
                Griglia.Rows.Add(Riga.Item("Descrizione"))
            End If
        End While
        Riga.Close()
        Comando.Dispose()

        Griglia.ClearSelection()

    End Sub

    Sub SalvaVoci()

        Dim Comando As New MySqlCommand

        Comando.Connection = ConnessioneDB
        ' Saving deletes and rewrites the whole list, so the grid order after any moves becomes
        ' the new NumeroRiga order.
        Comando.CommandText = "DELETE FROM TabellaDatiCombo WHERE RiferimentoCombo = @RiferimentoCombo"
        Comando.Parameters.AddWithValue("@RiferimentoCombo", g_RiferimentoCombo)
        Comando.ExecuteNonQuery()

        Comando.CommandText = "INSERT INTO TabellaDatiCombo (NumeroRiga, RiferimentoCombo, Descrizione) VALUES (@NumeroRiga, @RiferimentoCombo, @Descrizione)"
        ' Numbering starts at 1: grid rows A, B, C are stored with NumeroRiga 1, 2, 3.
        For NumeroRiga As Integer = 0 To Griglia.RowCount - 1
            ' The parameters are cleared on each pass, otherwise AddWithValue would add the same
            ' names a second time.
            Comando.Parameters.Clear()
            Comando.Parameters.AddWithValue("@NumeroRiga", NumeroRiga + 1)
            Comando.Parameters.AddWithValue("@RiferimentoCombo", g_RiferimentoCombo)
            Comando.Parameters.AddWithValue("@Descrizione", Trim(Griglia.Rows(NumeroRiga).Cells(0).FormattedValue))
            Comando.ExecuteNonQuery()
        Next
        Comando.Dispose()

    End Sub

    Private Sub Inserisci_Click(sender As System.Object, e As System.EventArgs) Handles Inserisci.Click

        ' Blank or space-only text adds nothing and puts the cursor back in the box.
        If Trim(Descrizione.Text) = "" Then
            Descrizione.Focus()
            Exit Sub
        End If

        For NumeroRiga As Integer = 0 To Griglia.RowCount - 1
            ' The trimmed text is compared with each entry as it is displayed, and a match stops
            ' the insert.
            If Griglia.Rows(NumeroRiga).Cells(0).FormattedValue = Trim(Descrizione.Text) Then
                MsgBox("Elemento già esistente!", MsgBoxStyle.Critical)
                Exit Sub
            End If
        Next

        Griglia.Rows.Add(Trim(Descrizione.Text))
        Descrizione.Text = ""
        Griglia.ClearSelection()
        Descrizione.Focus()

    End Sub

    Private Sub Griglia_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Griglia.CellContentClick

        Dim Riga As Integer = e.RowIndex
        Dim Valore As String

        ' A click on the header gives row index -1 and is ignored.
        If Riga < 0 Then Exit Sub

        Select Case e.ColumnIndex
            Case 1
                ' Only the description texts are swapped. For example, ↑ on the third row swaps
                ' its text with the second's, and ↑ on the first row does nothing.
                If Riga > 0 Then
                    Valore = Griglia.Rows(Riga).Cells(0).Value
                    Griglia.Rows(Riga).Cells(0).Value = Griglia.Rows(Riga - 1).Cells(0).Value
                    Griglia.Rows(Riga - 1).Cells(0).Value = Valore
                End If
            Case 2
                ' ↓ on the last row does nothing.
                If Riga < Griglia.RowCount - 1 Then
                    Valore = Griglia.Rows(Riga).Cells(0).Value
                    Griglia.Rows(Riga).Cells(0).Value = Griglia.Rows(Riga + 1).Cells(0).Value
                    Griglia.Rows(Riga + 1).Cells(0).Value = Valore
                End If
            Case 3
                ' No is the default button, so pressing Enter does not delete.
                If MsgBox("Cancellare l'elemento selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    Griglia.Rows.RemoveAt(Riga)
                End If
        End Select

        Griglia.ClearSelection()

    End Sub

    Private Sub CancellaTutti_Click(sender As System.Object, e As System.EventArgs) Handles CancellaTutti.Click
        If MsgBox("Cancellare tutti gli elementi?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            ' Only the grid is emptied; the table loses the entries when the form closes and
            ' saves.
            Griglia.Rows.Clear()
        End If
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

End Class
