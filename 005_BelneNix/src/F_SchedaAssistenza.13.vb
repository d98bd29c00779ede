' Filters an in-memory article grid, saves the user's column sort for that grid to a database
' table, fills four lookup combos, and moves a chosen article into the service rows grid
' RigheAssistenza. The search boxes, the four read-only combos and the match-mode check boxes all
' end by calling CercaInGriglia, which rebuilds the RowFilter of the grid's bound DataTable view.
' A click or selection change on the article grid stores the chosen code in CodiceArticolo and the
' target row in RigaInserimentoArticolo. Double-click or Enter then reads that state to insert the
' article, asking first when the code is already in the document. The shared ConnessioneDB
' connection and the g_Comando string are used by both database routines.
Imports MySql.Data.MySqlClient

Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one filter expression by joining a condition for each non-blank input with " and ",
    ''' then applies it to the DefaultView of the grid's DataTable. For example, a two-character
    ''' code with CercaIniziali checked and a Campo1 value gives SUBSTRING(Codice, 1, 2) = '...'
    ''' and Campo1 = '...', with each text passed through ConvertiInStringa first.
    ''' </summary>
    Sub CercaInGriglia()
        Dim Str As String

        Str = ""

        ' With no bound table there is nothing to filter, and leaving here also keeps the CType
        ' casts at the end from running on Nothing.
        If GrigliaArticoli.DataSource Is Nothing Then
            Exit Sub
        End If

        If Trim(CodiceRic.Text) <> "" Then
            ' Unchecked CercaIniziali gives a contains match with LIKE '%...%'. Checked gives a
            ' prefix match whose length is Len of the untrimmed text, so leading or trailing
            ' spaces count toward the compared prefix.
            If Not CercaIniziali.Checked Then
                Str = "Codice like '%" & ConvertiInStringa(CodiceRic.Text) & "%' "
            Else
                Str = "SUBSTRING(Codice, 1, " & Len(CodiceRic.Text) & ") = '" & ConvertiInStringa(CodiceRic.Text) & "' "
            End If
        End If
        If Trim(DescrizioneRic.Text) <> "" Then
            ' The separator is added only when an earlier condition exists, so the expression
            ' never starts with " and ".
            If Str <> "" Then
                Str = Str & " and "
            End If
            If Not CercaIniziali.Checked Then
                Str = Str & "Descrizione like '%" & ConvertiInStringa(DescrizioneRic.Text) & "%' "
            Else
                Str = Str & "SUBSTRING(Descrizione, 1, " & Len(DescrizioneRic.Text) & ") = '" & ConvertiInStringa(DescrizioneRic.Text) & "' "
            End If
        End If

        ' The four combo fields always use exact equality, whatever the state of CercaIniziali.
        If Trim(Campo1.Text) <> "" Then
            If Str <> "" Then
                Str = Str & " and "
            End If
            Str = Str & "Campo1 = '" & ConvertiInStringa(Campo1.Text) & "' "
        End If
        If Trim(Campo2.Text) <> "" Then
            If Str <> "" Then
                Str = Str & " and "
            End If
            Str = Str & "Campo2 = '" & ConvertiInStringa(Campo2.Text) & "' "
        End If
        If Trim(Campo3.Text) <> "" Then
            If Str <> "" Then
                Str = Str & " and "
            End If
            Str = Str & "Campo3 = '" & ConvertiInStringa(Campo3.Text) & "' "
        End If
        If Trim(Campo4.Text) <> "" Then
            If Str <> "" Then
                Str = Str & " and "
            End If
            Str = Str & "Campo4 = '" & ConvertiInStringa(Campo4.Text) & "' "
        End If

        ' With no conditions the filter falls back to Indice > 0, which keeps rows with a positive
        ' Indice instead of clearing the filter completely.
        If Str <> "" Then
            CType(GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format(Str)
        Else
            CType(GrigliaArticoli.DataSource, DataTable).DefaultView.RowFilter = String.Format("Indice > 0")
        End If

    End Sub

    ''' <summary>
    ''' The clicked column index is passed on so the grid's current sort state can be saved under
    ''' this form and grid name.
    ''' </summary>
    Private Sub GrigliaArticoli_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaArticoli.ColumnHeaderMouseClick
        SalvaOrdinamentoGrigliaArticoli(Me.Name, GrigliaArticoli.Name, e.ColumnIndex)
    End Sub

    ''' <summary>
    ''' Keeps one row per Form and Griglia pair in TabellaOrdinamentoGriglia, inserting it the first
    ''' time and updating it afterwards. Colonna comes from the grid's SortedColumn, not the clicked
    ''' column, while NomeColonnaDB is the clicked column's DataPropertyName. Ordinamento is
    ''' SortOrder minus one, so Ascending (1) is saved as 0, Descending (2) as 1 and None (0) as -1.
    ''' </summary>
    Sub SalvaOrdinamentoGrigliaArticoli(ByVal NomeForm As String, ByVal NomeGriglia As String, ByVal NumeroColonnaCliccata As Integer)
        Dim Cmd As New MySqlCommand
        Dim Rst As MySqlDataReader

        Cmd.Parameters.AddWithValue("@Form", NomeForm)
        Cmd.Parameters.AddWithValue("@Griglia", NomeGriglia)

        g_Comando = "Select Indice from TabellaOrdinamentoGriglia WHERE Form = @Form and Griglia = @Griglia"

        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Rst = Cmd.ExecuteReader
        ' The row is read only so HasRows can choose between INSERT and UPDATE. The reader must be
        ' closed before ExecuteNonQuery runs on the same connection.
        Rst.Read()

        ' This parameter is added after the SELECT has run, and the same command object is reused,
        ' so @Form and @Griglia keep their values for the second statement.
        Cmd.Parameters.AddWithValue("@NomeColonnaDB", GrigliaArticoli.Columns(NumeroColonnaCliccata).DataPropertyName)

        If Not Rst.HasRows Then
            g_Comando = "INSERT INTO TabellaOrdinamentoGriglia (Form,Griglia,Colonna,NomeColonnaDB,Ordinamento) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "@Form,"
            g_Comando = g_Comando & "@Griglia,"
            ' The column index and sort order are put into the text as numbers, while the names
            ' are bound as parameters.
            g_Comando = g_Comando & "" & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ","
            g_Comando = g_Comando & "@NomeColonnaDB,"
            g_Comando = g_Comando & "" & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & ""
            g_Comando = g_Comando & ")"
        Else
            ' Form and Griglia are set to the same values the WHERE clause matches, so only
            ' Colonna, NomeColonnaDB and Ordinamento actually change.
            g_Comando = "UPDATE TabellaOrdinamentoGriglia SET "
            g_Comando = g_Comando & "Form = @Form, "
            g_Comando = g_Comando & "Griglia = @Griglia, "
            g_Comando = g_Comando & "Colonna = " & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortedColumn.Index) & ", "
            g_Comando = g_Comando & "NomeColonnaDB = @NomeColonnaDB, "
            g_Comando = g_Comando & "Ordinamento = " & Val(GrigliaArticoli.Columns(NumeroColonnaCliccata).DataGridView.SortOrder) - 1 & " "
            g_Comando = g_Comando & "WHERE Form = @Form and Griglia = @Griglia"
        End If

        Rst.Close()
        Cmd.CommandText = g_Comando
        Cmd.Connection = ConnessioneDB
        Cmd.ExecuteNonQuery()

        Cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Both check states are saved on either click, so the stored pair matches the controls after
    ''' the click. Only CercaIniziali changes how CercaInGriglia builds the text conditions.
    ''' </summary>
    Private Sub CercaIniziali_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaIniziali.MouseUp
        ScriviVarInteger("F_SchedaAssistenza_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        ScriviVarInteger("F_SchedaAssistenza_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        CercaInGriglia()
    End Sub

    Private Sub CercaInQualunqueParte_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        ScriviVarInteger("F_SchedaAssistenza_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_SchedaAssistenza_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' Each combo gets an empty first item, so the user can pick "no value", which CercaInGriglia
    ''' treats as no condition.
    ''' </summary>
    Sub CaricaComboArticoli()
        Dim Cmd As New MySqlCommand
        Dim Rst As MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")

        ' Ordering by RiferimentoCombo and then NumeroRiga lists each combo's entries in
        ' NumeroRiga order, and the Select Case below sends every row to its own combo.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"
        Cmd.CommandText = g_Comando

        Cmd.Connection = ConnessioneDB
        Rst = Cmd.ExecuteReader
        If Rst.HasRows Then
            Do While Rst.Read
                Select Case Rst("RiferimentoCombo")
                    Case "Campo1_Articolo"
                        Campo1.Items.Add(Rst("Descrizione"))
                    Case "Campo2_Articolo"
                        Campo2.Items.Add(Rst("Descrizione"))
                    Case "Campo3_Articolo"
                        Campo3.Items.Add(Rst("Descrizione"))
                    Case "Campo4_Articolo"
                        Campo4.Items.Add(Rst("Descrizione"))
                End Select
            Loop
        End If
        ' The reader is closed whether or not any rows came back, so the connection is free for
        ' the next command.
        Rst.Close()
    End Sub

    ''' <summary>
    ''' Back or Delete clears the combo and filters again. Any other key is marked handled, and
    ''' KeyPress is swallowed too, so the text can come only from a list selection. Campo2 to Campo4
    ''' follow the same rules below.
    ''' </summary>
    Private Sub Campo1_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo1.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo1.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Swallowing every character keeps typed text out of the combo, since an exact-match filter on
    ''' free text would rarely match.
    ''' </summary>
    Private Sub Campo1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo1.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo2_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo2.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo2.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo2.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo3_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo3.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo3.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo3.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo4_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo4.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo4.Text = ""
            CercaInGriglia()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo4.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Any new list choice filters again at once. The handlers for Campo2 to Campo4 below do the
    ''' same.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo1.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo2.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo3.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo4.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' LabelCampo1 works as a placeholder over Campo1: a click on it hides it and moves focus into
    ''' the combo.
    ''' </summary>
    Private Sub LabelCampo1_Click(sender As Object, e As EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    ''' <summary>
    ''' Focus always hides the placeholder, and existing text is selected so that Back or Delete
    ''' clears it in one step.
    ''' </summary>
    Private Sub Campo1_GotFocus(sender As Object, e As EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        If Campo1.Text <> "" Then
            Campo1.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' On leaving, the placeholder comes back only when no value was chosen.
    ''' </summary>
    Private Sub Campo1_LostFocus(sender As Object, e As EventArgs) Handles Campo1.LostFocus
        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This also covers text changed by code while the combo is not focused. When the combo is
    ''' focused, as after Back or Delete, the placeholder stays hidden.
    ''' </summary>
    Private Sub Campo1_TextChanged(sender As Object, e As EventArgs) Handles Campo1.TextChanged
        If Campo1.Text = "" And Not Campo1.Focused Then
            LabelCampo1.Visible = True
        Else
            LabelCampo1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder handling as Campo1, using LabelCampo2 and Campo2.
    ''' </summary>
    Private Sub LabelCampo2_Click(sender As Object, e As EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(sender As Object, e As EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Campo2.Text <> "" Then
            Campo2.SelectAll()
        End If
    End Sub

    Private Sub Campo2_LostFocus(sender As Object, e As EventArgs) Handles Campo2.LostFocus
        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    Private Sub Campo2_TextChanged(sender As Object, e As EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Not Campo2.Focused Then
            LabelCampo2.Visible = True
        Else
            LabelCampo2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder handling as Campo1, using LabelCampo3 and Campo3.
    ''' </summary>
    Private Sub LabelCampo3_Click(sender As Object, e As EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(sender As Object, e As EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Campo3.Text <> "" Then
            Campo3.SelectAll()
        End If
    End Sub

    Private Sub Campo3_LostFocus(sender As Object, e As EventArgs) Handles Campo3.LostFocus
        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    Private Sub Campo3_TextChanged(sender As Object, e As EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Not Campo3.Focused Then
            LabelCampo3.Visible = True
        Else
            LabelCampo3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder handling as Campo1, using LabelCampo4 and Campo4.
    ''' </summary>
    Private Sub LabelCampo4_Click(sender As Object, e As EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(sender As Object, e As EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Campo4.Text <> "" Then
            Campo4.SelectAll()
        End If
    End Sub

    Private Sub Campo4_LostFocus(sender As Object, e As EventArgs) Handles Campo4.LostFocus
        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    Private Sub Campo4_TextChanged(sender As Object, e As EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Not Campo4.Focused Then
            LabelCampo4.Visible = True
        Else
            LabelCampo4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Double-click adds the article in CodiceArticolo as a new row. After Rows.Add the grid has
    ''' one more row, and the article is written at index RowCount - 2, the old RowCount - 1. For
    ''' example, with 5 rows it becomes 6, index 4 is filled and the cursor moves to column 3 of
    ''' that row.
    ''' </summary>
    Private Sub GrigliaArticoli_DoubleClick(sender As Object, e As EventArgs) Handles GrigliaArticoli.DoubleClick
        If Not TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, RigheAssistenza.RowCount - 1) Then
            RigheAssistenza.Rows.Add(1)
            InserisciArticoloInRiga(CodiceArticolo.Text, RigheAssistenza.RowCount - 2, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            RigheAssistenza.Focus()
            RigheAssistenza.CurrentCell = RigheAssistenza.Item(3, RigheAssistenza.RowCount - 2)
        Else
            ' Answering No adds nothing: the row at RowCount - 1 is cleared and the cursor is put
            ' in its first column.
            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbQuestion + vbYesNo) = vbNo Then
                AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                RigheAssistenza.Focus()
                RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
                PulisciRiga(RigheAssistenza.RowCount - 1)
            Else
                RigheAssistenza.Rows.Add(1)
                InserisciArticoloInRiga(CodiceArticolo.Text, RigheAssistenza.RowCount - 2, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                RigheAssistenza.Focus()
                RigheAssistenza.CurrentCell = RigheAssistenza.Item(3, RigheAssistenza.RowCount - 2)
            End If
        End If

        ' This check runs after every branch, including a No answer. For a kit article, the cursor
        ' moves to column 0 of the last row and RimaniInCodice is set.
        If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
            RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
            RimaniInCodice = True
        End If

    End Sub

    ''' <summary>
    ''' With an empty grid, any key sends focus back to a search box: CodiceRic if it has text,
    ''' otherwise DescrizioneRic if that has text, otherwise CodiceRic. The key itself is then
    ''' ignored.
    ''' </summary>
    Private Sub GrigliaArticoli_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaArticoli.KeyDown
        Dim AppArticolo As String

        AppArticolo = ""
        If GrigliaArticoli.RowCount = 0 Then
            If CodiceRic.Text <> "" Then
                CodiceRic.Focus()
            Else
                If DescrizioneRic.Text <> "" Then
                    DescrizioneRic.Focus()
                Else
                    CodiceRic.Focus()
                End If
            End If
            Exit Sub
        End If

        Select Case e.KeyCode
            Case Keys.Enter
                ' Suppressing the key press keeps Enter from reaching the grid's own handling
                ' after the insertion below.
                e.SuppressKeyPress = True
                ' When no code has been captured yet, the code is taken from row index 1, column 1
                ' of the grid.
                If CodiceArticolo.Text = "" Then
                    AppArticolo = GrigliaArticoli.Rows(1).Cells(1).FormattedValue
                Else
                    AppArticolo = CodiceArticolo.Text
                End If
                If AppArticolo <> "" Then

                    If Not TrovatoArticoloGiaInDocumento(AppArticolo, RigaInserimentoArticolo) Then

                        ' Enter writes into RigaInserimentoArticolo, which the grid click handler
                        ' took from RigheAssistenza's current cell. A row is added only when the
                        ' target is the last row. For example, with 4 rows and target 3, one row
                        ' is added and row 3 is filled.
                        If (RigheAssistenza.RowCount - 1 = RigaInserimentoArticolo) Then
                            RigheAssistenza.Rows.Add(1)
                        End If

                        InserisciArticoloInRiga(AppArticolo, RigaInserimentoArticolo, TrovaDatiArticolo(AppArticolo, "Tipologia"))
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheAssistenza.Focus()
                        RigheAssistenza.CurrentCell = RigheAssistenza.Item(3, RigaInserimentoArticolo)
                        If TrovaDatiArticolo(AppArticolo, "Tipologia") = "ArticoloCompostoKit" Then
                            RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
                            RimaniInCodice = True
                        End If
                    Else
                        ' The duplicate prompt works as in the double-click path, but it clears
                        ' and focuses the target row instead of the last row.
                        If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbQuestion + vbYesNo) = vbNo Then
                            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                            RigheAssistenza.Focus()
                            RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigaInserimentoArticolo)
                            PulisciRiga(RigaInserimentoArticolo)
                        Else

                            If (RigheAssistenza.RowCount - 1 = RigaInserimentoArticolo) Then
                                RigheAssistenza.Rows.Add(1)
                            End If

                            InserisciArticoloInRiga(AppArticolo, RigaInserimentoArticolo, TrovaDatiArticolo(AppArticolo, "Tipologia"))
                            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                            RigheAssistenza.Focus()
                            RigheAssistenza.CurrentCell = RigheAssistenza.Item(3, RigaInserimentoArticolo)
                            If TrovaDatiArticolo(AppArticolo, "Tipologia") = "ArticoloCompostoKit" Then
                                RigheAssistenza.CurrentCell = RigheAssistenza.Item(0, RigheAssistenza.RowCount - 1)
                                RimaniInCodice = True
                            End If
                        End If
                    End If
                End If
            ' Escape closes the article group without inserting anything.
            Case Keys.Escape
                AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                RigheAssistenza.Focus()
            ' ChiApreArticoli chooses which search box receives the edit: "Codice", "Descrizione",
            ' or both when it is empty. Back removes the last character and puts the caret at the
            ' end.
            Case Keys.Back
                If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                    CodiceRic.Focus()
                    If Len(CodiceRic.Text) > 0 Then
                        CodiceRic.Text = Mid$(CodiceRic.Text, 1, Len(CodiceRic.Text) - 1)
                    End If
                    CodiceRic.SelectionStart = Len(CodiceRic.Text)
                End If
                If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                    DescrizioneRic.Focus()
                    If Len(DescrizioneRic.Text) > 0 Then
                        DescrizioneRic.Text = Mid$(DescrizioneRic.Text, 1, Len(DescrizioneRic.Text) - 1)
                    End If
                    DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                End If
            ' The key name is appended in lower case, so Keys.A adds "a". Focus moves to the
            ' search box, so the next keystrokes go straight into it.
            Case Keys.D1 To Keys.Z
                If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                    CodiceRic.Focus()
                    CodiceRic.Text = CodiceRic.Text & LCase(e.KeyCode.ToString)
                    CodiceRic.SelectionStart = Len(CodiceRic.Text)
                End If
                If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                    DescrizioneRic.Focus()
                    DescrizioneRic.Text = DescrizioneRic.Text & LCase(e.KeyCode.ToString)
                    DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                End If
            ' Keys.NumPad7 becomes "NumPad7". Mid from the 7th character gives "7", and Val turns
            ' it into the digit 7, which is appended.
            Case Keys.NumPad0 To Keys.NumPad9
                If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                    CodiceRic.Focus()
                    CodiceRic.Text = CodiceRic.Text & Val(Mid(e.KeyCode.ToString, 7))
                    CodiceRic.SelectionStart = Len(CodiceRic.Text)
                End If

                If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                    DescrizioneRic.Focus()
                    DescrizioneRic.Text = DescrizioneRic.Text & Val(Mid(e.KeyCode.ToString, 7))
                    DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Copies column 1 of the current row into CodiceArticolo and records RigheAssistenza's current
    ''' row as the insertion target. Resume Next keeps a missing current row or cell from raising an
    ''' error.
    ''' </summary>
    Private Sub GrigliaArticoli_Click(sender As Object, e As EventArgs) Handles GrigliaArticoli.Click
        On Error Resume Next

        If GrigliaArticoli.CurrentRow.Index = 0 Then
            CodiceArticolo.Text = GrigliaArticoli.Rows(0).Cells(1).FormattedValue
        Else
            CodiceArticolo.Text = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).FormattedValue
        End If
        RigaInserimentoArticolo = RigheAssistenza.CurrentCell.RowIndex
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Reusing the click handler means arrow-key moves also update CodiceArticolo and the target
    ''' row. That handler ignores its arguments.
    ''' </summary>
    Private Sub GrigliaArticoli_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaArticoli.SelectionChanged
        If GrigliaArticoli.SelectedRows.Count > 0 Then
            GrigliaArticoli_Click("", AcceptButton)
        End If
    End Sub

    ''' <summary>
    ''' Saves the check state, reloads the grid, reapplies the current filter, and then restores the
    ''' previous top visible row. Resume Next keeps the scroll restore from failing when the
    ''' reloaded grid has fewer rows.
    ''' </summary>
    Private Sub NascondiPrezzoDiAcquisto_MouseUp(sender As Object, e As MouseEventArgs) Handles NascondiPrezzoDiAcquisto.MouseUp
        On Error Resume Next
        Dim Scroll As Integer

        ScriviVarInteger("F_SchedaAssistenza_NascondiPrezzoDiAcquisto", NascondiPrezzoDiAcquisto.Checked)

        Scroll = GrigliaArticoli.FirstDisplayedScrollingRowIndex
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        GrigliaArticoli.FirstDisplayedScrollingRowIndex = Scroll

        On Error GoTo 0
    End Sub

End Class
