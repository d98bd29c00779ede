' Filters an article grid, remembers its sort order, fills four value filters from the article
' table and adds a double-clicked article as a row of the document being built. CercaInGriglia is
' the one place that turns the search boxes, the prefix/anywhere option and the four Campo combos
' into a RowFilter on the grid's DataTable, and every filter event funnels into it. The database
' work shares the connection ConnessioneDB and the command-text variable g_Comando with the rest
' of the program. The combos can only be set by picking from their list or cleared with
' Back/Delete, and a label over each one acts as a placeholder while it is empty and unfocused.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Math

Partial Public Class F_CreazioneMultiplaDocumenti                      'FORM DI INSERIMENTO CORPO DI VENDITA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a DataView filter expression by joining each non-blank criterion with " and ". Codice
    ''' and Descrizione match anywhere via LIKE '%x%', or, when CercaIniziali is checked, as a
    ''' prefix via 1-based SUBSTRING. The Campo values must match exactly. Example: code "AB" with
    ''' CercaIniziali checked and Campo1 "X" gives "SUBSTRING(Codice, 1, 2) = 'AB'  and Campo1 = 'X'
    ''' ".
    ''' </summary>
    Public Sub CercaInGriglia()
        Dim Condizione As String = ""

        ' With nothing bound there is no DataTable to filter, and the CType below would have
        ' nothing to cast.
        If GrigliaArticoli.DataSource Is Nothing Then Exit Sub

        ' Whitespace-only input counts as empty. Otherwise the text is used as typed, so Len and
        ' the compared literal cover the same characters.
        If Trim(CodiceRic.Text) <> "" Then
            If Not CercaIniziali.Checked Then
                Condizione = "Codice like '%" & ConvertiInStringa(CodiceRic.Text) & "%' "
            Else
                Condizione = "SUBSTRING(Codice, 1, " & Len(CodiceRic.Text) & ") = '" & ConvertiInStringa(CodiceRic.Text) & "' "
            End If
        End If

        If Trim(DescrizioneRic.Text) <> "" Then
            ' Adds the separator only when an earlier criterion exists, so the expression never
            ' starts with "and".
            If Condizione <> "" Then Condizione = Condizione & " and "
            If Not CercaIniziali.Checked Then
                Condizione = Condizione & "Descrizione like '%" & ConvertiInStringa(DescrizioneRic.Text) & "%' "
            Else
                Condizione = Condizione & "SUBSTRING(Descrizione, 1, " & Len(DescrizioneRic.Text) & ") = '" & ConvertiInStringa(DescrizioneRic.Text) & "' "
            End If
        End If
        If Trim(Campo1.Text) <> "" Then
            If Condizione <> "" Then Condizione = Condizione & " and "
            Condizione = Condizione & "Campo1 = '" & ConvertiInStringa(Campo1.Text) & "' "
        End If
        If Trim(Campo2.Text) <> "" Then
            If Condizione <> "" Then Condizione = Condizione & " and "
            Condizione = Condizione & "Campo2 = '" & ConvertiInStringa(Campo2.Text) & "' "
        End If
        If Trim(Campo3.Text) <> "" Then
            If Condizione <> "" Then Condizione = Condizione & " and "
            Condizione = Condizione & "Campo3 = '" & ConvertiInStringa(Campo3.Text) & "' "
        End If
        If Trim(Campo4.Text) <> "" Then
            If Condizione <> "" Then Condizione = Condizione & " and "
            Condizione = Condizione & "Campo4 = '" & ConvertiInStringa(Campo4.Text) & "' "
        End If

        If Condizione <> "" Then
            ' The filter goes on the table's DefaultView, which is the view a DataGridView bound
            ' to a DataTable displays.
            CType(GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format(Condizione)
        Else
            ' With no criteria the filter falls back to Indice > 0 rather than clearing, so rows
            ' whose Indice is zero or negative stay hidden.
            CType(GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format("Indice > 0")
        End If


    End Sub
    ''' <summary>
    ''' Saves the grid's current sort state whenever a header is clicked.
    ''' </summary>
    Private Sub GrigliaArticoli_ColumnHeaderMouseClick(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaArticoli.ColumnHeaderMouseClick
        Me.SalvaOrdinamentoGrigliaArticoli(Me.Name, GrigliaArticoli.Name, e.ColumnIndex)
    End Sub
    ''' <summary>
    ''' Keeps one TabellaOrdinamentoGriglia row per Form/Griglia pair, inserting it the first time
    ''' and updating it afterwards. Colonna stores the grid's SortedColumn index, while
    ''' NomeColonnaDB comes from the clicked column. The column and order values are always read
    ''' from GrigliaArticoli, whatever NomeGriglia says.
    ''' </summary>
    Public Sub SalvaOrdinamentoGrigliaArticoli(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Cmd As New MySqlCommand
        Dim LoopRs As MySqlDataReader

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = @Form and Griglia = @Griglia"
        Cmd.CommandText = g_Comando : Cmd.Connection = ConnessioneDB
        Cmd.Parameters.AddWithValue("@Form", NomeForm)
        Cmd.Parameters.AddWithValue("@Griglia", NomeGriglia)
        LoopRs = Cmd.ExecuteReader
        ' Only HasRows matters here; it picks INSERT or UPDATE.
        LoopRs.Read()
        If Not LoopRs.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Form,"
            g_Comando = g_Comando & "@Griglia,"
            g_Comando = g_Comando & "@Colonna,"
            ' Val turns the index into a number for the parameter.
            Cmd.Parameters.AddWithValue("@Colonna", Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index))
            g_Comando = g_Comando & "@NomeColonnaDB,"
            Cmd.Parameters.AddWithValue("@NomeColonnaDB", GrigliaArticoli.Columns(NumeroColonnaCliccata).DataPropertyName)
            g_Comando = g_Comando & "@Ordinamento"
            ' SortOrder is None=0, Ascending=1, Descending=2, so after the -1 the stored value is
            ' 0 for ascending, 1 for descending and -1 when unsorted.
            Cmd.Parameters.AddWithValue("@Ordinamento", Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1)
            g_Comando = g_Comando & ")"
        Else
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = @Form, "
            g_Comando = g_Comando & "Griglia = @Griglia, "
            g_Comando = g_Comando & "Colonna = @Colonna, "
            ' Same values as the INSERT branch, so both paths store identical data.
            Cmd.Parameters.AddWithValue("@Colonna", Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index))
            g_Comando = g_Comando & "NomeColonnaDB = @NomeColonnaDB, "
            Cmd.Parameters.AddWithValue("@NomeColonnaDB", GrigliaArticoli.Columns(NumeroColonnaCliccata).DataPropertyName)
            g_Comando = g_Comando & "Ordinamento = @Ordinamento "
            Cmd.Parameters.AddWithValue("@Ordinamento", Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1)
            g_Comando = g_Comando & "WHERE Form = @Form and Griglia = @Griglia"
        End If
        ' The reader must be closed before the same connection can run the INSERT/UPDATE.
        LoopRs.Close()
        ' The same command object is reused, so @Form and @Griglia, added for the SELECT, stay
        ' bound for the second statement.
        Cmd.CommandText = g_Comando : Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()
        Cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Both checkbox states are persisted, so the stored pair matches the screen, and then the grid
    ''' is refiltered with the new matching mode.
    ''' </summary>
    Private Sub CercaIniziali_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaIniziali.MouseUp
        ScriviVarInteger("F_CreazioneMultiplaDocumenti_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        ScriviVarInteger("F_CreazioneMultiplaDocumenti_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' Mirror of the handler above, triggered from the other checkbox.
    ''' </summary>
    Private Sub CercaInQualunqueParte_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        ScriviVarInteger("F_CreazioneMultiplaDocumenti_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_CreazioneMultiplaDocumenti_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' Fills Campo1's list with the distinct non-empty Campo1 values of TabellaArticoli in sorted
    ''' order. Under On Error Resume Next a database error does not stop the method and can leave
    ''' the list empty or partial.
    ''' </summary>
    Public Sub CaricaCampo1()
        On Error Resume Next
        Dim Cmd As New MySqlCommand
        Dim LoopRs As MySqlDataReader

        ' The current text is saved and put back around Items.Clear, so an active filter value
        ' survives the reload even if it is no longer in the list.
        Dim Appoggio As String = Campo1.Text : Campo1.Text = "" : Campo1.Items.Clear() : Campo1.Text = Appoggio

        ' GROUP BY yields one entry per distinct value, and the WHERE drops empty strings.
        g_Comando = "Select Campo1 FROM TabellaArticoli WHERE Campo1 <> '' group by Campo1 order by Campo1 "
        Cmd.CommandText = g_Comando : Cmd.Connection = ConnessioneDB
        LoopRs = Cmd.ExecuteReader

        If LoopRs.HasRows Then
            Do While LoopRs.Read
                Campo1.Items.Add(LoopRs("Campo1"))
            Loop
        End If
        LoopRs.Close()

        ' Restores normal error handling for the rest of the caller.
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same as CaricaCampo1, for Campo2.
    ''' </summary>
    Public Sub CaricaCampo2()
        On Error Resume Next
        Dim Cmd As New MySqlCommand
        Dim LoopRs As MySqlDataReader

        Dim Appoggio As String = Campo2.Text : Campo2.Text = "" : Campo2.Items.Clear() : Campo2.Text = Appoggio

        g_Comando = "Select Campo2 FROM TabellaArticoli WHERE Campo2 <> '' group by Campo2 order by Campo2 "
        Cmd.CommandText = g_Comando : Cmd.Connection = ConnessioneDB
        LoopRs = Cmd.ExecuteReader

        If LoopRs.HasRows Then
            Do While LoopRs.Read
                Campo2.Items.Add(LoopRs("Campo2"))
            Loop
        End If
        LoopRs.Close()

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same as CaricaCampo1, for Campo3.
    ''' </summary>
    Public Sub CaricaCampo3()
        On Error Resume Next
        Dim Cmd As New MySqlCommand
        Dim LoopRs As MySqlDataReader

        Dim Appoggio As String = Campo3.Text : Campo3.Text = "" : Campo3.Items.Clear() : Campo3.Text = Appoggio

        g_Comando = "Select Campo3 FROM TabellaArticoli WHERE Campo3 <> '' group by Campo3 order by Campo3 "
        Cmd.CommandText = g_Comando : Cmd.Connection = ConnessioneDB
        LoopRs = Cmd.ExecuteReader

        If LoopRs.HasRows Then
            Do While LoopRs.Read
                Campo3.Items.Add(LoopRs("Campo3"))
            Loop
        End If
        LoopRs.Close()

        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Same as CaricaCampo1, for Campo4.
    ''' </summary>
    Public Sub CaricaCampo4()
        On Error Resume Next
        Dim Cmd As New MySqlCommand
        Dim LoopRs As MySqlDataReader

        Dim Appoggio As String = Campo4.Text : Campo4.Text = "" : Campo4.Items.Clear() : Campo4.Text = Appoggio
        g_Comando = "Select Campo4 FROM TabellaArticoli WHERE Campo4 <> '' group by Campo4 order by Campo4 "

        Cmd.CommandText = g_Comando : Cmd.Connection = ConnessioneDB
        LoopRs = Cmd.ExecuteReader

        If LoopRs.HasRows Then
            Do While LoopRs.Read
                Campo4.Items.Add(LoopRs("Campo4"))
            Loop
        End If
        LoopRs.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Back or Delete clears the whole value and refilters at once. Every other key is marked
    ''' handled, so the text cannot be edited by hand.
    ''' </summary>
    Private Sub Campo1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo1.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo1.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo1.KeyPress
        ' Together with the KeyDown handler this blocks typed characters, so the value can come
        ' only from selecting a list item.
        e.Handled = True
    End Sub

    Private Sub Campo2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo2.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo2.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo2_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo2.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo3.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo3.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo3_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo3.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo4_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo4.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo4.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo4_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Picking a value refilters immediately. The Campo2 to Campo4 handlers below do the same.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Campo1.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo2_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Campo2.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Campo3.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo4_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Campo4.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' The label sits over the empty combo as a placeholder. Clicking it hides it and hands focus
    ''' to the combo underneath.
    ''' </summary>
    Private Sub LabelCampo1_Click(sender As Object, e As System.EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    Private Sub Campo1_GotFocus(sender As Object, e As System.EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        ' Selecting the existing text lets it be seen as a whole on entry.
        If Campo1.Text <> "" Then Campo1.SelectAll()
    End Sub

    ''' <summary>
    ''' On leaving, the placeholder reappears only if no value was chosen.
    ''' </summary>
    Private Sub Campo1_LostFocus(sender As Object, e As System.EventArgs) Handles Campo1.LostFocus
        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    Private Sub Campo1_TextChanged(sender As Object, e As System.EventArgs) Handles Campo1.TextChanged
        ' Clearing with Delete while focused keeps the label hidden until focus leaves. A clear
        ' made while unfocused, such as a reload, shows it at once.
        If Campo1.Text = "" And Not Campo1.Focused Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The Campo2, Campo3 and Campo4 placeholder handlers below repeat the Campo1 logic for their
    ''' own label.
    ''' </summary>
    Private Sub LabelCampo2_Click(sender As Object, e As System.EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(sender As Object, e As System.EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Campo2.Text <> "" Then Campo2.SelectAll()
    End Sub

    Private Sub Campo2_LostFocus(sender As Object, e As System.EventArgs) Handles Campo2.LostFocus
        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    Private Sub Campo2_TextChanged(sender As Object, e As System.EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Not Campo2.Focused Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    Private Sub LabelCampo3_Click(sender As Object, e As System.EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(sender As Object, e As System.EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Campo3.Text <> "" Then Campo3.SelectAll()
    End Sub

    Private Sub Campo3_LostFocus(sender As Object, e As System.EventArgs) Handles Campo3.LostFocus
        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    Private Sub Campo3_TextChanged(sender As Object, e As System.EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Not Campo3.Focused Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    Private Sub LabelCampo4_Click(sender As Object, e As System.EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(sender As Object, e As System.EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Campo4.Text <> "" Then Campo4.SelectAll()
    End Sub

    Private Sub Campo4_LostFocus(sender As Object, e As System.EventArgs) Handles Campo4.LostFocus
        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    Private Sub Campo4_TextChanged(sender As Object, e As System.EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Not Campo4.Focused Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the article in CodiceArticolo as a new document row. The last grid row is treated as
    ''' the entry row, so after Rows.Add(1) the new article goes into RowCount - 2, just above it.
    ''' Focus then lands on column 3 of that row.
    ''' </summary>
    Private Sub GrigliaArticoli_DoubleClick(sender As Object, e As System.EventArgs) Handles GrigliaArticoli.DoubleClick

        ' RowCount - 1 is passed as the number of rows to search, leaving out the trailing entry
        ' row.
        If Not TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, RigheCreazioneMultiplaDocumenti.RowCount - 1) Then 'controllo se è già inserito l'articolo nel corpo del carico
            RigheCreazioneMultiplaDocumenti.Rows.Add(1)
            InserisciArticoloInRiga(CodiceArticolo.Text, RigheCreazioneMultiplaDocumenti.RowCount - 2, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            RigheCreazioneMultiplaDocumenti.Focus()
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(3, RigheCreazioneMultiplaDocumenti.RowCount - 2)

        Else
            ' Answering No adds nothing. Focus returns to the first cell of the entry row, and
            ' that row is cleared.
            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                RigheCreazioneMultiplaDocumenti.Focus()
                RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(0, RigheCreazioneMultiplaDocumenti.RowCount - 1) 'prima, ultima riga
                PulisciRiga(RigheCreazioneMultiplaDocumenti.RowCount - 1)
            Else
                ' Answering Yes adds the duplicate exactly as in the first branch.
                RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                InserisciArticoloInRiga(CodiceArticolo.Text, RigheCreazioneMultiplaDocumenti.RowCount - 2, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                RigheCreazioneMultiplaDocumenti.Focus()
                RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(3, RigheCreazioneMultiplaDocumenti.RowCount - 2)
            End If
        End If
        ' This runs after either branch, including a declined duplicate. For a kit article, focus
        ' moves back to the first cell of the entry row and the shared RimaniInCodice flag is set
        ' for code elsewhere to read.
        If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti(0, RigheCreazioneMultiplaDocumenti.RowCount - 1) 'prima, ultima riga
            RimaniInCodice = True

        End If
    End Sub

End Class
