' Manages user accounts through a MySQL-backed grid and a set of edit fields. Clicking a grid row
' copies that user's index, name, password, active flag and permissions into the fields; the save
' handler then updates that row or inserts a new one. IndiceSelezioneUtente carries the selection
' between these steps: empty text means a new user, and a number names the row to update. The
' queries run on the shared ConnessioneDB connection and build their SQL in the shared g_Comando
' string. After a save the grid is rebuilt and the fields are reset for the next entry.
Imports MySql.Data.MySqlClient
Imports System.Math
Imports System.Security.Cryptography
Imports Ionic.Zip

Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the edit fields, checking first and then choosing UPDATE or INSERT depending on
    ''' whether the selected index matches an existing row.
    ''' </summary>
    Private Sub InserisciUtente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InserisciUtente.Click
        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim UtenteInserito As Boolean
        Dim UltimoIndiceRecord As Long
        Dim MyReadera As MySql.Data.MySqlClient.MySqlDataReader

        ' The name "Amministratore" is refused here, so it can never be created or given through
        ' this form.
        If NomeUtente.Text = "Amministratore" Then
            MsgBox("Attenzione l'utente amministratore non può essere creato!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If NomeUtente.Text = "" Then
            MsgBox("Attenzione inserire un nome utente!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' Only equality is checked, so two empty boxes pass and the password is stored empty.
        If PasswordUtente.Text <> ConfermaPasswordUtente.Text Then
            MsgBox("Attenzione la password deve essere inserita allo stesso modo in entrambe i campi!", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' This must run before g_Comando is built below, because EsistenzaUtente writes its own
        ' query into the same shared g_Comando string.
        If EsistenzaUtente(Val(IndiceSelezioneUtente.Text), NomeUtente.Text) = True Then Exit Sub

        ' Val of empty text gives 0, so with no row selected this lookup matches only a row whose
        ' Indice is 0, and the save normally falls through to the INSERT branch.
        g_Comando = "Select Indice FROM TabellaUtenti where indice = " & Val(IndiceSelezioneUtente.Text) & " "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyReadera = Comando.ExecuteReader()

        If MyReadera.HasRows = True Then
            ' The reader is closed before leaving because the MySQL connection can hold only one
            ' open reader, and later commands on ConnessioneDB would otherwise fail.
            If MsgBox("Attenzione modificare l'utente selezionato?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                MyReadera.Close()
                Exit Sub
            End If

            ' The UPDATE rewrites the name, the password and every permission column at once from
            ' the current state of the checkboxes.
            g_Comando = "UPDATE TabellaUtenti SET "
            g_Comando = g_Comando & "NomeUtente = '" & ConvertiInStringa(NomeUtente.Text) & "', "
            g_Comando = g_Comando & "PasswordUtente = '" & ConvertiInStringa(PasswordUtente.Text) & "', "
            ' Concatenating a CheckState enum gives its numeric value, so an unchecked box writes
            ' 0 and a checked box writes 1.
            g_Comando = g_Comando & "PermessiDocumenti = " & PermessiDocumenti.CheckState & ", "
            g_Comando = g_Comando & "PermessiDocumentiRicercaAvanzata = " & PermessiDocumentiRicercaAvanzata.CheckState & ", "
            g_Comando = g_Comando & "PermessiAnagrafiche = " & PermessiAnagrafiche.CheckState & ", "
            g_Comando = g_Comando & "PermessiAnagraficheRicercaAvanzata = " & PermessiAnagraficheRicercaAvanzata.CheckState & ", "
            g_Comando = g_Comando & "PermessiScadenzario = " & PermessiScadenzario.CheckState & ", "
            g_Comando = g_Comando & "PermessiStatistiche = " & PermessiStatistiche.CheckState & ", "
            g_Comando = g_Comando & "PermessiMagazzino = " & PermessiMagazzino.CheckState & ", "
            g_Comando = g_Comando & "PermessiTabelle = " & PermessiTabelle.CheckState & ", "
            g_Comando = g_Comando & "PermessiUtility = " & PermessiUtility.CheckState & ", "
            g_Comando = g_Comando & "Attivo = " & Attivo.CheckState & ", "
            g_Comando = g_Comando & "PermessiRegistroELiquidazioneIva = " & PermessiRegistroELiquidazioneIva.CheckState & ", "
            g_Comando = g_Comando & "PermessiRiba = " & PermessiRiba.CheckState & ", "
            g_Comando = g_Comando & "PermessiProvvigioniAgenti = " & PermessiProvvigioniAgenti.CheckState & ", "
            g_Comando = g_Comando & "PermessiRaggruppamentoDocumenti = " & PermessiRaggruppamentoDocumenti.CheckState & ", "
            g_Comando = g_Comando & "PermessiBanco = " & PermessiBanco.CheckState & ", "
            g_Comando = g_Comando & "PermessiStampaMultiplaDocumenti = " & PermessiStampaMultiplaDocumenti.CheckState & ", "
            g_Comando = g_Comando & "PermessiPrimaNota = " & PermessiPrimaNota.CheckState & ", "
            g_Comando = g_Comando & "PermessiElencoClientiFornitori = " & PermessiElencoClientiFornitori.CheckState & ", "
            g_Comando = g_Comando & "PermessiAnalisi = " & PermessiAnalisi.CheckState & ", "
            g_Comando = g_Comando & "PermessiDiarioPresenze = " & PermessiDiarioPresenze.CheckState & ", "
            g_Comando = g_Comando & "PermessiGestioneAutomezziAziendali = " & PermessiGestioneAutomezziAziendali.CheckState & ", "
            g_Comando = g_Comando & "PermessiStampaEtichette = " & PermessiStampaEtichette.CheckState & ", "
            g_Comando = g_Comando & "PermessiConsultazioneCommesse = " & PermessiConsultazioneCommesse.CheckState & ", "
            g_Comando = g_Comando & "PermessiRitenuteDAcconto = " & PermessiRitenuteDAcconto.CheckState & ", "
            g_Comando = g_Comando & "PermessiSollecitiPagamenti = " & PermessiSollecitiPagamenti.CheckState & ", "
            g_Comando = g_Comando & "PermessiCalendarioAppuntamenti = " & PermessiCalendarioAppuntamenti.CheckState & ", "
            g_Comando = g_Comando & "PermessiInterventi = " & PermessiInterventi.CheckState & " "
            g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceSelezioneUtente.Text) & " "
            UtenteInserito = False
        Else
            ' VALUES is positional, so its lines below must stay in the same order as these 29
            ' columns; a new permission must be added here, in the values and in the UPDATE above.
            g_Comando = "INSERT INTO TabellaUtenti (NomeUtente, PasswordUtente, PermessiDocumenti, PermessiDocumentiRicercaAvanzata, PermessiAnagrafiche, " &
                "PermessiAnagraficheRicercaAvanzata,  PermessiScadenzario, PermessiStatistiche, PermessiMagazzino, PermessiTabelle, PermessiUtility, Attivo, PermessiRegistroELiquidazioneIva, PermessiRiba,  " &
                "PermessiProvvigioniAgenti, PermessiRaggruppamentoDocumenti, PermessiBanco, PermessiStampaMultiplaDocumenti, PermessiPrimaNota, PermessiElencoClientiFornitori,  " &
                "PermessiAnalisi, PermessiDiarioPresenze, PermessiGestioneAutomezziAziendali, PermessiStampaEtichette, PermessiConsultazioneCommesse,PermessiRitenuteDAcconto,  " &
                "PermessiSollecitiPagamenti, PermessiCalendarioAppuntamenti,PermessiInterventi )"
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "'" & ConvertiInStringa(NomeUtente.Text) & "',"
            g_Comando = g_Comando & "'" & ConvertiInStringa(PasswordUtente.Text) & "',"
            g_Comando = g_Comando & "" & PermessiDocumenti.CheckState & ","
            g_Comando = g_Comando & "" & PermessiDocumentiRicercaAvanzata.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiAnagrafiche.CheckState & ","
            g_Comando = g_Comando & "" & PermessiAnagraficheRicercaAvanzata.CheckState & ","
            g_Comando = g_Comando & "" & PermessiScadenzario.CheckState & ","
            g_Comando = g_Comando & "" & PermessiStatistiche.CheckState & ","
            g_Comando = g_Comando & "" & PermessiMagazzino.CheckState & ","
            g_Comando = g_Comando & "" & PermessiTabelle.CheckState & ","
            g_Comando = g_Comando & "" & PermessiUtility.CheckState & ","
            g_Comando = g_Comando & "" & Attivo.CheckState & ","
            g_Comando = g_Comando & "" & PermessiRegistroELiquidazioneIva.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiRiba.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiProvvigioniAgenti.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiRaggruppamentoDocumenti.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiBanco.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiStampaMultiplaDocumenti.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiPrimaNota.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiElencoClientiFornitori.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiAnalisi.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiDiarioPresenze.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiGestioneAutomezziAziendali.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiStampaEtichette.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiConsultazioneCommesse.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiRitenuteDAcconto.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiSollecitiPagamenti.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiCalendarioAppuntamenti.CheckState & ", "
            g_Comando = g_Comando & "" & PermessiInterventi.CheckState & " "
            g_Comando = g_Comando & ")"
            UtenteInserito = True
        End If

        ' The lookup reader must be closed before ExecuteNonQuery, since the connection cannot run
        ' a command while a reader is open.
        MyReadera.Close()

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

        If UtenteInserito = True Then
            ' Sorting by Indice descending and reading the first row takes the highest positive
            ' index, which is the row just inserted when indexes grow; for example, existing rows
            ' 1, 2 and 5 plus the new one give 6.
            g_Comando = "Select Indice from TabellaUtenti where indice > 0 order by indice desc"
            Comando.CommandText = g_Comando
            Comando.Connection = ConnessioneDB
            MyReadera = Comando.ExecuteReader()
            If MyReadera.HasRows Then
                MyReadera.Read()
                UltimoIndiceRecord = MyReadera("Indice")
            End If
            MyReadera.Close()
        End If

        ' The log entry names the user from the edit field and records whether it was a creation
        ' or a change.
        If g_DisabilitaLogOperazioni = False Then
            If UtenteInserito = True Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Creazione nuovo utente (" & NomeUtente.Text & ")", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Modifica utente (" & NomeUtente.Text & ")", False)
            End If
        End If

        ' The grid is rebuilt from the database so that it shows the saved row.
        AggiornaGrigliaUtenti()

        ' The new-user click handler is called directly with placeholder arguments before focus
        ' goes back to the name box.
        NuovoUtente_Click("", AcceptButton)
        NomeUtente.Focus()

    End Sub

    ''' <summary>
    ''' Returns True, after showing a message, only when another user with a different Indice
    ''' already has this name. For example, keeping the name of user 5 while editing it finds Indice
    ''' 5, which equals 5, so it returns False; creating a new user (index 0) with that name finds
    ''' 5, not 0, so it returns True. When no row matches it returns the default False.
    ''' </summary>
    Function EsistenzaUtente(ByVal Indice As Integer, ByVal NomeUtente As String) As Boolean

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim MyReadera As MySql.Data.MySqlClient.MySqlDataReader

        g_Comando = "Select Indice FROM TabellaUtenti where NomeUtente = '" & ConvertiInStringa(NomeUtente) & "' "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        MyReadera = Comando.ExecuteReader()

        If MyReadera.HasRows = True Then
            MyReadera.Read()
            ' Only the first matching row is read and compared.
            If MyReadera("Indice") <> Indice Then
                EsistenzaUtente = True
                MsgBox("Attenzione utente già esistente, impossibile memorizzare!", MsgBoxStyle.Critical)
            End If
        End If

        MyReadera.Close()

    End Function

    ''' <summary>
    ''' Rebuilds GrigliaUtenti from TabellaUtenti with five fixed columns, then applies the sort
    ''' saved for this form and grid.
    ''' </summary>
    Sub AggiornaGrigliaUtenti()

        Dim MyTable As DataSet
        Dim MyAdapter As MySql.Data.MySqlClient.MySqlDataAdapter
        Dim SQLStringa As String
        Dim ColumnUtenteIndice As DataGridViewTextBoxColumn
        Dim ColumnUtenteNome As DataGridViewTextBoxColumn
        Dim ColumnUtenteNomePassword As DataGridViewTextBoxColumn
        Dim ColumnUtenteAttivo As DataGridViewCheckBoxColumn
        Dim ColumnUtenteCancella As DataGridViewImageColumn

        With GrigliaUtenti
            ' The grid is hidden and fully unbound while its columns are rebuilt, so the old
            ' columns and rows are gone before the new ones are added.
            .Visible = False
            .DataSource = Nothing
            .RowCount = 1
            .CurrentCell = Nothing
            .ColumnCount = 0
            .Refresh()

            ' With auto-generation off, only the five columns built below appear, even though the
            ' query selects every column of the table.
            .AutoGenerateColumns = False

            SQLStringa = "Select * From TabellaUtenti"

            Try
                MyTable = New DataSet
                MyAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter(SQLStringa, ConnessioneDB)
                MyAdapter.Fill(MyTable, "TabellaUtenti")

                ColumnUtenteIndice = New DataGridViewTextBoxColumn()
                ColumnUtenteIndice.DataPropertyName = "Indice"
                ColumnUtenteIndice.HeaderText = "Indice"
                ColumnUtenteIndice.Name = "Indice"

                ColumnUtenteNome = New DataGridViewTextBoxColumn()
                ColumnUtenteNome.DataPropertyName = "NomeUtente"
                ColumnUtenteNome.HeaderText = "NomeUtente"
                ColumnUtenteNome.Name = "NomeUtente"
                ColumnUtenteNome.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                ColumnUtenteNomePassword = New DataGridViewTextBoxColumn()
                ColumnUtenteNomePassword.DataPropertyName = "PasswordUtente"
                ColumnUtenteNomePassword.HeaderText = "PasswordUtente"
                ColumnUtenteNomePassword.Name = "PasswordUtente"
                ' The password column is kept so that the click handler can read it from cell 2;
                ' it is hidden further down.
                ColumnUtenteNomePassword.Width = ColumnUtenteNomePassword.MinimumWidth

                ColumnUtenteAttivo = New DataGridViewCheckBoxColumn()
                ColumnUtenteAttivo.DataPropertyName = "Attivo"
                ColumnUtenteAttivo.HeaderText = "Attivo"
                ColumnUtenteAttivo.Name = "Attivo"
                ColumnUtenteAttivo.DefaultCellStyle.BackColor = Color.LightYellow
                ColumnUtenteAttivo.Width = 50

                ' This unbound image column shows the PulsantePerImmagine picture on every row;
                ' its position, index 4, is the delete cell that the click and mouse-move handlers
                ' test for.
                ColumnUtenteCancella = New DataGridViewImageColumn
                ColumnUtenteCancella.Image = PulsantePerImmagine.Image
                ColumnUtenteCancella.DataPropertyName = ""
                ColumnUtenteCancella.HeaderText = ""
                ColumnUtenteCancella.Name = ""
                ColumnUtenteCancella.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                ColumnUtenteCancella.Width = 30

                ' Inserting by explicit position fixes the cell indexes 0 to 4 that the click
                ' handler reads.
                .Columns.Insert(0, ColumnUtenteIndice)
                .Columns.Insert(1, ColumnUtenteNome)
                .Columns.Insert(2, ColumnUtenteNomePassword)
                .Columns.Insert(3, ColumnUtenteAttivo)
                .Columns.Insert(4, ColumnUtenteCancella)

                ' Binding to the DefaultView lets the grid sort the loaded rows in memory.
                .DataSource = MyTable.Tables("TabellaUtenti").DefaultView
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally

            End Try

            ' Index and password stay in the grid only as data for the click handler, so they are
            ' hidden from view.
            .Columns(0).Visible = False
            .Columns(2).Visible = False


            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable


            ' CaricaOrdinamentoGriglia is asked twice, by form name and grid name, once for the
            ' sort column and once for the direction.
            .Sort(.Columns(CaricaOrdinamentoGriglia(Me.Name, .Name, "Colonna")), CaricaOrdinamentoGriglia(Me.Name, .Name, "Ordinamento"))

            .Visible = True
            .ClearSelection()

        End With

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the edit fields; a click in column 4 then starts the delete
    ''' through CancellaUt.
    ''' </summary>
    Private Sub GrigliaUtenti_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaUtenti.Click

        ' Errors are skipped line by line, so a click with no current row leaves the fields partly
        ' filled instead of raising.
        On Error Resume Next

        ' Once a delete has set NoGrigliaClick, a later click only clears the selection and loads
        ' nothing.
        If NoGrigliaClick = True Then
            GrigliaUtenti.ClearSelection()
            Exit Sub
        End If

        PercorsoImmagineUtente.Text = ""

        IndiceSelezioneUtente.Text = GrigliaUtenti.Rows(GrigliaUtenti.CurrentRow.Index).Cells(0).FormattedValue
        NomeUtente.Text = GrigliaUtenti.Rows(GrigliaUtenti.CurrentRow.Index).Cells(1).FormattedValue
        PasswordUtente.Text = GrigliaUtenti.Rows(GrigliaUtenti.CurrentRow.Index).Cells(2).FormattedValue
        ' The stored password goes into both boxes so that the equality check in the save handler
        ' passes when the user saves without retyping it.
        ConfermaPasswordUtente.Text = GrigliaUtenti.Rows(GrigliaUtenti.CurrentRow.Index).Cells(2).FormattedValue
        Attivo.Checked = GrigliaUtenti.Rows(GrigliaUtenti.CurrentRow.Index).Cells(3).Value

        ' Permissions are loaded by index, so IndiceSelezioneUtente has to be filled first.
        CaricaPermessiUtente(Val(IndiceSelezioneUtente.Text))

        NoGrigliaClick = False

        ' X is the column of the current cell; 4 is the image column, so CancellaUt runs only
        ' after the fields already hold the clicked row.
        With GrigliaUtenti.CurrentCellAddress
            If .X = 4 Then
                CancellaUt()
                NoGrigliaClick = True
            End If
        End With

        On Error GoTo 0

    End Sub

    Private Sub GrigliaUtenti_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles GrigliaUtenti.CellMouseLeave
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The hand cursor marks the delete column as clickable, and CellMouseLeave restores the
    ''' default one.
    ''' </summary>
    Private Sub GrigliaUtenti_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles GrigliaUtenti.CellMouseMove
        If e.ColumnIndex = 4 Then
            Cursor = Cursors.Hand
        Else
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Resets the form to a blank new user: empty index (Val gives 0, so the next save inserts),
    ''' empty name and passwords, every permission off.
    ''' </summary>
    Sub PulisciCampiUtente()

        On Error Resume Next

        IndiceSelezioneUtente.Text = ""
        NomeUtente.Text = ""
        PasswordUtente.Text = ""
        ConfermaPasswordUtente.Text = ""
        ' A new user starts active, while every permission starts unchecked.
        Attivo.Checked = True
        PercorsoImmagineUtente.Text = ""
        PercorsoImmagineFinePagina.Text = ""
        PermessiDocumenti.Checked = False
        PermessiDocumentiRicercaAvanzata.Checked = False
        PermessiAnagrafiche.Checked = False
        PermessiAnagraficheRicercaAvanzata.Checked = False
        PermessiScadenzario.Checked = False
        PermessiStatistiche.Checked = False
        PermessiAnalisi.Checked = False
        PermessiMagazzino.Checked = False
        PermessiTabelle.Checked = False
        PermessiUtility.Checked = False
        PermessiPrimaNota.Checked = False
        PermessiElencoClientiFornitori.Checked = False
        PermessiRegistroELiquidazioneIva.Checked = False
        PermessiRitenuteDAcconto.Checked = False
        PermessiRiba.Checked = False
        PermessiProvvigioniAgenti.Checked = False
        PermessiRaggruppamentoDocumenti.Checked = False
        PermessiBanco.Checked = False
        PermessiStampaMultiplaDocumenti.Checked = False
        PermessiDiarioPresenze.Checked = False
        PermessiGestioneAutomezziAziendali.Checked = False
        PermessiStampaEtichette.Checked = False
        PermessiConsultazioneCommesse.Checked = False
        PermessiSollecitiPagamenti.Checked = False
        PermessiCalendarioAppuntamenti.Checked = False
        PermessiInterventi.Checked = False
        ' The warehouse and image fields are cleared here too, though the save handler does not
        ' write them.
        CodiceMagazzino.Text = ""
        Magazzino.Text = ""

        GrigliaUtenti.ClearSelection()

        NomeUtente.Focus()

        On Error GoTo 0

    End Sub


End Class
