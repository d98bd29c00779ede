' Filters the article grid's bound DataTable view from the search boxes, and saves the grid's
' current sort column and direction into TabellaOrdinamentoGriglia whenever a column header is
' clicked. The sort is stored as one row per form name and grid name: the row is inserted the
' first time and updated after that. The code relies on the shared ConnessioneDB connection and on
' the shared g_Comando variable to build its SQL.
Imports MySql.Data.MySqlClient
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one RowFilter expression from every non-blank search field, joined with "and". If
    ''' every field is blank, it falls back to "Indice &gt; 0".
    ''' </summary>
    Public Sub CercaInGriglia()

        Dim Condizione As String = ""

        ' With no table bound there is nothing to filter, and the DefaultView access below would
        ' fail on Nothing.
        If Me.GrigliaArticoli.DataSource Is Nothing Then
            Exit Sub
        End If

        If Trim(Me.CodiceRic.Text) <> "" Then
            ' CercaIniziali switches the text fields from a "contains" match to a "starts with"
            ' match.
            If Me.CercaIniziali.Checked = False Then
                Condizione &= "Codice like '%" & ConvertiInStringa(Me.CodiceRic.Text) & "%' "
            Else
                ' Len uses the raw, untrimmed text, so typed spaces count: "AB " gives
                ' SUBSTRING(Codice, 1, 3).
                Condizione &= "SUBSTRING(Codice, 1, " & Len(CodiceRic.Text) & ") = '" & ConvertiInStringa(Me.CodiceRic.Text) & "' "
            End If
        End If

        If Trim(Me.DescrizioneRic.Text) <> "" Then
            ' The connector is added only after an earlier clause, so the expression never begins
            ' with "and".
            If Condizione <> "" Then
                Condizione &= " and "
            End If
            If Me.CercaIniziali.Checked = False Then
                Condizione &= "Descrizione like '%" & ConvertiInStringa(Me.DescrizioneRic.Text) & "%' "
            Else
                Condizione &= "SUBSTRING(Descrizione, 1, " & Len(DescrizioneRic.Text) & ") = '" & ConvertiInStringa(Me.DescrizioneRic.Text) & "' "
            End If
        End If

        ' Campo1 through Campo4 are exact-equality filters, with no prefix or contains option.
        If Trim(Me.Campo1.Text) <> "" Then
            If Condizione <> "" Then
                Condizione &= " and "
            End If
            Condizione &= "Campo1 = '" & ConvertiInStringa(Me.Campo1.Text) & "' "
        End If

        If Trim(Me.Campo2.Text) <> "" Then
            If Condizione <> "" Then
                Condizione &= " and "
            End If
            Condizione &= "Campo2 = '" & ConvertiInStringa(Me.Campo2.Text) & "' "
        End If

        If Trim(Me.Campo3.Text) <> "" Then
            If Condizione <> "" Then
                Condizione &= " and "
            End If
            Condizione &= "Campo3 = '" & ConvertiInStringa(Me.Campo3.Text) & "' "
        End If

        If Trim(Me.Campo4.Text) <> "" Then
            If Condizione <> "" Then
                Condizione &= " and "
            End If
            Condizione &= "Campo4 = '" & ConvertiInStringa(Me.Campo4.Text) & "' "
        End If

        If Condizione <> "" Then
            ' The filter acts on DefaultView, so the grid shows the matching rows without querying
            ' the database again.
            CType(Me.GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format(Condizione)
        Else
            ' This is a standing filter, not a cleared one: rows with Indice of 0 or less stay
            ' hidden.
            CType(Me.GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format("Indice > 0")
        End If

    End Sub

    ''' <summary>
    ''' Saves the sort state under this form's name and this grid's name.
    ''' </summary>
    Private Sub GrigliaArticoli_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaArticoli.ColumnHeaderMouseClick
        SalvaOrdinamentoGrigliaArticoli(Me.Name, Me.GrigliaArticoli.Name, e.ColumnIndex)
    End Sub

    Public Sub SalvaOrdinamentoGrigliaArticoli(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim RDROrdinamento As MySqlDataReader

        Dim cmdOrdinamento As New MySqlCommand

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia " & _
                    "WHERE Form = @Form and Griglia = @Griglia"

        cmdOrdinamento.Parameters.AddWithValue("@Form", NomeForm)
        cmdOrdinamento.Parameters.AddWithValue("@Griglia", NomeGriglia)

        cmdOrdinamento.CommandText = g_Comando
        cmdOrdinamento.Connection = ConnessioneDB
        RDROrdinamento = cmdOrdinamento.ExecuteReader

        ' The value read is not used. Only HasRows decides between inserting and updating.
        RDROrdinamento.Read()

        If RDROrdinamento.HasRows = False Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando &= "VALUES ("

            g_Comando &= "@Form,"
            g_Comando &= "@Griglia,"
            ' Columns(n).DataGridView is the grid itself, so this stores the grid's SortedColumn,
            ' which may differ from the clicked column.
            g_Comando &= "" & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando &= "@NomeColonnaDB,"
            ' SortOrder minus 1 stores Ascending (1) as 0 and Descending (2) as 1.
            g_Comando &= "" & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""

            g_Comando &= ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando &= "Form = @Form, "
            g_Comando &= "Griglia = @Griglia, "
            g_Comando &= "Colonna = " & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando &= "NomeColonnaDB = @NomeColonnaDB, "
            g_Comando &= "Ordinamento = " & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando &= "WHERE Form = @Form and Griglia = @Griglia"
        End If
        ' The reader must be closed before the same connection can run ExecuteNonQuery.
        RDROrdinamento.Close()

        ' This parameter is added after the branch so that both the INSERT and the UPDATE text can
        ' use it.
        cmdOrdinamento.Parameters.AddWithValue("@NomeColonnaDB", GrigliaArticoli.Columns(NumeroColonnaCliccata).DataPropertyName)

        cmdOrdinamento.CommandText = g_Comando
        cmdOrdinamento.Connection = ConnessioneDB
        cmdOrdinamento.ExecuteNonQuery()

        cmdOrdinamento.Dispose()

    End Sub

End Class
