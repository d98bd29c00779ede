' Runs ad-hoc SQL typed by the user against the MySQL database, fills up to four named
' placeholders with typed values, shows the result in Griglia, and exports it to Excel or to a
' text file. Saved queries live in TabellaQuery and are listed in GrigliaFunzioni. CaricaGriglia
' rebuilds that list on load and after every save or delete. Clicking a row copies its hidden
' cells into the editors and restores the operators and values that Esegui last stored under the
' same query name. Editing the query text and placeholder definitions is unlocked only after the
' password check in VisualizzaComandi. Export reads only Griglia's visible columns, splitting each
' header on '$' into a display name and a type.
Imports MySql.Data.MySqlClient
Imports System.IO

Public Class F_Query

#Region "Form"
    ''' <summary>
    ''' Stores the checkbox as an integer: Boolean.GetHashCode gives 1 for True and 0 for False, and
    ''' F_Query_Load reads the same key back through Converti10.
    ''' </summary>
    Private Sub F_Query_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ScriviVarInteger("F_Query_LarghezzaColonneAutomatica", LarghezzaColonneAutomatica.Checked.GetHashCode)
    End Sub
    Private Sub F_Query_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix" & Space(4) & "-" & Space(4) & "Query"
        ' The result grid uses regular cells with bold headers, while the saved-query grid below
        ' is the reverse, with bold cells and regular headers.
        Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        GrigliaFunzioni.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Bold)
        GrigliaFunzioni.DefaultCellStyle.ForeColor = Color.Black
        GrigliaFunzioni.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        GrigliaFunzioni.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        ' The setting is restored before any query runs because Esegui reads it to pick the column
        ' auto-size mode.
        LarghezzaColonneAutomatica.Checked = Converti10(LeggiVarInteger("F_Query_LarghezzaColonneAutomatica"))

        ' CaricaGriglia uses the shared ConnessioneDB, so that connection must already be open
        ' when the form loads.
        CaricaGriglia()
    End Sub
#End Region

#Region "Menu|e|Barra In Alto"
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
#End Region

#Region "Griglia"
    ''' <summary>
    ''' Clearing on both mouse-up and selection change means the result grid never shows a
    ''' highlighted cell; it is display only.
    ''' </summary>
    Private Sub Griglia_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Griglia.MouseUp
        Griglia.ClearSelection()
    End Sub
    Private Sub Griglia_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Griglia.SelectionChanged
        Griglia.ClearSelection()
    End Sub
#End Region

#Region "Query"
    ''' <summary>
    ''' Builds the final SQL from Query.Text and the four placeholder slots, fills a DataTable and
    ''' binds it, logs data-changing statements, then stores the operators and values under the
    ''' current query name. Any runtime error, such as an unparsable date or a SQL error from the
    ''' server, jumps to L0, which shows the message inside the grid instead of a dialog.
    ''' </summary>
    Private Sub Esegui_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Esegui.LinkClicked
        On Error GoTo L0
        Dim Dt As New DataTable
        Dim ComandoTmp As String = ""
        Dim StringaConnessione As MySqlConnection
        Dim ComandoAdapter As MySqlDataAdapter
        Dim Parametri As New List(Of MySqlParameter)

        ' An empty query returns before the cursor or the grid is touched, so the previous result
        ' stays visible.
        If Query.Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        ' DataSource is cleared first because a DataGridView rejects setting RowCount or
        ' ColumnCount while it is data-bound.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 0
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        ' The mode is set before binding so the columns created by the new DataTable pick it up.
        If LarghezzaColonneAutomatica.Checked Then
            Griglia.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        Else
            Griglia.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        End If

        ComandoTmp = Trim(Query.Text)

        ' A slot is applied only when its name, value and operator are all non-blank.
        ' String.Replace swaps every case-sensitive occurrence of the name for "operator value".
        ' Example: text "WHERE Qta %N", name "%N", operator ">=", value "12abc", type "Integer"
        ' gives "WHERE Qta >= 12", since Val stops at the first non-numeric character. A type
        ' outside the four handled cases matches no branch and leaves the name in the text. Slots
        ' run in order 1 to 4 on the already-replaced text, so a name that contains an earlier
        ' slot's name is altered by that earlier slot.
        If (Trim(NomeValore1.Text) <> "") And (Trim(Valore1.Text) <> "") And (Trim(Operatore1.Text) <> "") Then
            Select Case TipoValore1.Text
                Case "Integer", "Long" '%N
                    ComandoTmp = ComandoTmp.Replace(NomeValore1.Text, Trim(Operatore1.Text) & Space(1) & Val(Valore1.Text))
                Case "Double"
                    ' Str always writes a period as the decimal separator and puts a leading space
                    ' before non-negative numbers, so "3,5" or "3.5" becomes " 3.5" when
                    ' ConvertiInNumero returns 3.5.
                    ComandoTmp = ComandoTmp.Replace(NomeValore1.Text, Trim(Operatore1.Text) & Space(1) & Str(ConvertiInNumero(Valore1.Text)))
                Case "String"
                    ' The text value is never written into the SQL: the placeholder becomes the
                    ' parameter name @Valore1 and the value travels as a MySqlParameter. Each slot
                    ' uses its own parameter name, so all four can coexist in one statement.
                    ComandoTmp = ComandoTmp.Replace(NomeValore1.Text, Trim(Operatore1.Text) & Space(1) & "@Valore1")
                    Parametri.Add(New MySqlParameter("@Valore1", Valore1.Text))
                Case "Date"
                    ' DateValue parses with the current culture and raises an error on invalid
                    ' text, which sends control to L0. The converted date is wrapped in single
                    ' quotes as a SQL literal.
                    ComandoTmp = ComandoTmp.Replace(NomeValore1.Text, Trim(Operatore1.Text) & Space(1) & "'" & ConvertiInDataPerDBMySQL(DateValue(Valore1.Text)) & "'")
            End Select
        End If

        ' Slots 2, 3 and 4 follow exactly the rules of slot 1, each with its own controls and
        ' parameter name.
        If (Trim(NomeValore2.Text) <> "") And (Trim(Valore2.Text) <> "") And (Trim(Operatore2.Text) <> "") Then
            Select Case TipoValore2.Text
                Case "Integer", "Long" '%N
                    ComandoTmp = ComandoTmp.Replace(NomeValore2.Text, Trim(Operatore2.Text) & Space(1) & Val(Valore2.Text))
                Case "Double"
                    ComandoTmp = ComandoTmp.Replace(NomeValore2.Text, Trim(Operatore2.Text) & Space(1) & Str(ConvertiInNumero(Valore2.Text)))
                Case "String"
                    ComandoTmp = ComandoTmp.Replace(NomeValore2.Text, Trim(Operatore2.Text) & Space(1) & "@Valore2")
                    Parametri.Add(New MySqlParameter("@Valore2", Valore2.Text))
                Case "Date"
                    ComandoTmp = ComandoTmp.Replace(NomeValore2.Text, Trim(Operatore2.Text) & Space(1) & "'" & ConvertiInDataPerDBMySQL(DateValue(Valore2.Text)) & "'")
            End Select
        End If

        If (Trim(NomeValore3.Text) <> "") And (Trim(Valore3.Text) <> "") And (Trim(Operatore3.Text) <> "") Then
            Select Case TipoValore3.Text
                Case "Integer", "Long" '%N
                    ComandoTmp = ComandoTmp.Replace(NomeValore3.Text, Trim(Operatore3.Text) & Space(1) & Val(Valore3.Text))
                Case "Double"
                    ComandoTmp = ComandoTmp.Replace(NomeValore3.Text, Trim(Operatore3.Text) & Space(1) & Str(ConvertiInNumero(Valore3.Text)))
                Case "String"
                    ComandoTmp = ComandoTmp.Replace(NomeValore3.Text, Trim(Operatore3.Text) & Space(1) & "@Valore3")
                    Parametri.Add(New MySqlParameter("@Valore3", Valore3.Text))
                Case "Date"
                    ComandoTmp = ComandoTmp.Replace(NomeValore3.Text, Trim(Operatore3.Text) & Space(1) & "'" & ConvertiInDataPerDBMySQL(DateValue(Valore3.Text)) & "'")
            End Select
        End If

        If (Trim(NomeValore4.Text) <> "") And (Trim(Valore4.Text) <> "") And (Trim(Operatore4.Text) <> "") Then
            Select Case TipoValore4.Text
                Case "Integer", "Long" '%N
                    ComandoTmp = ComandoTmp.Replace(NomeValore4.Text, Trim(Operatore4.Text) & Space(1) & Val(Valore4.Text))
                Case "Double"
                    ComandoTmp = ComandoTmp.Replace(NomeValore4.Text, Trim(Operatore4.Text) & Space(1) & Str(ConvertiInNumero(Valore4.Text)))
                Case "String"
                    ComandoTmp = ComandoTmp.Replace(NomeValore4.Text, Trim(Operatore4.Text) & Space(1) & "@Valore4")
                    Parametri.Add(New MySqlParameter("@Valore4", Valore4.Text))
                Case "Date"
                    ComandoTmp = ComandoTmp.Replace(NomeValore4.Text, Trim(Operatore4.Text) & Space(1) & "'" & ConvertiInDataPerDBMySQL(DateValue(Valore4.Text)) & "'")
            End Select
        End If

        ' Each execution creates its own connection from g_StringaConnessioneDB instead of the
        ' shared ConnessioneDB. DataAdapter.Fill opens a closed connection itself and closes it
        ' again when done.
        StringaConnessione = New MySqlConnection(g_StringaConnessioneDB)
        ComandoAdapter = New MySqlDataAdapter(ComandoTmp, StringaConnessione)
        ' With no String slots the array is empty and the command simply carries no parameters.
        ComandoAdapter.SelectCommand.Parameters.AddRange(Parametri.ToArray())
        ' Fill sends any statement, not only SELECT. A statement that returns no result set leaves
        ' the DataTable without columns, so the grid shows nothing.
        ComandoAdapter.Fill(Dt)
        StringaConnessione.Dispose()
        Griglia.DataSource = Dt
        ' The count is read from the grid after binding, so it matches the rows actually
        ' displayed.
        LabelNumeroRecord.Text = "N° Record: " & Griglia.RowCount

        'log operazione
        If LCase(Query.Text).Contains("delete") Or LCase(Query.Text).Contains("update") Or LCase(Query.Text).Contains("insert") Then
            ' The check runs on the original Query.Text, lower-cased, as a plain substring test,
            ' so any occurrence of the three words anywhere in the text triggers the log entry. It
            ' is reached only after Fill succeeded and is skipped when g_DisabilitaLogOperazioni
            ' is set.
            If Not g_DisabilitaLogOperazioni Then ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Esecuzione query di comando: " & Chr(34) & ConvertiInStringa(Query.Text) & Chr(34), False)
        End If

        ' These keys are suffixed with the query name, so GrigliaFunzioni_Click can restore the
        ' last-used operators and values for that same saved query. Only a successful run reaches
        ' this point and stores them.
        ScriviVarString("F_Query_Operatore1_" & NomeQuery.Text, Operatore1.Text)
        ScriviVarString("F_Query_Operatore2_" & NomeQuery.Text, Operatore2.Text)
        ScriviVarString("F_Query_Operatore3_" & NomeQuery.Text, Operatore3.Text)
        ScriviVarString("F_Query_Operatore4_" & NomeQuery.Text, Operatore4.Text)
        ScriviVarString("F_Query_Valore1_" & NomeQuery.Text, Valore1.Text)
        ScriviVarString("F_Query_Valore2_" & NomeQuery.Text, Valore2.Text)
        ScriviVarString("F_Query_Valore3_" & NomeQuery.Text, Valore3.Text)
        ScriviVarString("F_Query_Valore4_" & NomeQuery.Text, Valore4.Text)

        Me.Cursor = Cursors.Default
        ' The label stays visible until the first tick of TimerLabelComandoEseguito, whose handler
        ' hides it and stops the timer.
        LabelComandoEseguito.Visible = True
        TimerLabelComandoEseguito.Start()
        ' The handler is reset and the method exits so that normal flow never falls through into
        ' L0.
        On Error GoTo 0
        Exit Sub

L0:
        ' The grid is unbound and reduced to one row and one column holding the error number and
        ' description in red. As a result, the record label shows 1 even though no data came back.
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.ColumnCount = 1
        Griglia.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Griglia.Rows(0).Cells(0).Value = "Errore: " & Err.Number & " - " & Err.Description
        Griglia.Rows(0).DefaultCellStyle.ForeColor = Color.Red
        LabelNumeroRecord.Text = "N° Record: " & Griglia.RowCount
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Resets the result grid and every editor field, but leaves the rows of GrigliaFunzioni in
    ''' place and only clears their selection. The unlock state set by VisualizzaComandi is not
    ''' reverted.
    ''' </summary>
    Sub PulisciCampi()
        Griglia.DataSource = Nothing
        Griglia.RowCount = 0
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Query.Text = ""
        NomeQuery.Text = ""
        NomeValore1.Text = ""
        NomeValore2.Text = ""
        NomeValore3.Text = ""
        NomeValore4.Text = ""
        Valore1.Text = ""
        Valore2.Text = ""
        Valore3.Text = ""
        Valore4.Text = ""
        TipoValore1.Text = ""
        TipoValore2.Text = ""
        TipoValore3.Text = ""
        TipoValore4.Text = ""
        Operatore1.Text = ""
        Operatore2.Text = ""
        Operatore3.Text = ""
        Operatore4.Text = ""
        LabelNumeroRecord.Text = "..."
        Griglia.ClearSelection()
        GrigliaFunzioni.ClearSelection()
        Exit Sub
    End Sub
    Private Sub Nuova_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Nuova.LinkClicked
        ' Focus goes to the query box so the user can type at once. That box stays read-only until
        ' the password unlock.
        PulisciCampi()
        Query.Focus()
    End Sub
    Private Sub VisualizzaComandi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizzaComandi.Click
        ' The typed text must equal the value returned by LeggiPasswordWeb exactly, including
        ' case. A match hides this button and enables the placeholder-definition controls and
        ' query editing. Nothing in this form locks them again, so the unlock lasts until the form
        ' closes. Cancelling the InputBox returns an empty string, which exits without a message.
        Dim PasswordTMP As String = InputBox("Inserire la password programmatore per abilitare la funzione:", "Password Amministratore")
        Dim PasswordProgrammatore As String = LeggiPasswordWeb()

        If LeggiPasswordWeb() = "" Then

        Else
            If PasswordTMP = "" Then Exit Sub
            If PasswordProgrammatore <> PasswordTMP Then
                MsgBox("Password Errata!", vbCritical)
            Else
                VisualizzaComandi.Visible = False

                GroupBoxComandi2.Visible = True

                NomeValore1.Enabled = True
                NomeValore2.Enabled = True
                NomeValore3.Enabled = True
                NomeValore4.Enabled = True
                TipoValore1.Enabled = True
                TipoValore2.Enabled = True
                TipoValore3.Enabled = True
                TipoValore4.Enabled = True
                Query.ReadOnly = False

                PanelCopriQuery.Visible = False
            End If
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Opens its own connection to g_StringaConnessioneDBUtenti and reads the
    ''' PasswordQueryProgrammatore column of the TabellaConfigurazioni row with ID 1. It returns an
    ''' empty string when that row is missing or the column is NULL. The method has no local error
    ''' handler.
    ''' </summary>
    Function LeggiPasswordWeb() As String
        Dim Connessione As New MySqlConnection
        Dim Comando As New MySqlCommand
        Dim ComandoTmp As String = ""
        Dim Reader As MySqlDataReader
        Dim PasswordTMP As String = ""

        Connessione.ConnectionString = g_StringaConnessioneDBUtenti
        Connessione.Open()

        ComandoTmp = "Select * FROM TabellaConfigurazioni where ID = 1 "
        Comando.CommandText = ComandoTmp
        Comando.Connection = Connessione
        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            If Not IsDBNull(Reader.Item("PasswordQueryProgrammatore")) Then
                PasswordTMP = Reader.Item("PasswordQueryProgrammatore")
            Else
                PasswordTMP = ""
            End If
        End If
        Reader.Close()

        Connessione.Close()
        Return PasswordTMP
    End Function
    ''' <summary>
    ''' Saves the query text and the four type and name definitions under a name. The name comes
    ''' from the argument or, when that is empty, from an InputBox, and a cancelled or empty answer
    ''' exits before anything is written. Operators and values are not stored here; only Esegui
    ''' stores them, in the local variable store. The command runs on the shared ConnessioneDB and
    ''' reuses the shared string g_Comando.
    ''' </summary>
    Sub SalvaQuery(ByVal NomeTMP As String)
        Dim Comando As New MySqlCommand
        Dim NomeLUI As String

        'CHIEDO IL NOME DELLA QUERY
        If NomeTMP = "" Then
            NomeLUI = InputBox("Inserisci il nome della query:", "Nome Query")
        Else
            NomeLUI = NomeTMP
        End If
        If NomeLUI = "" Then Exit Sub
        NomeQuery.Text = NomeLUI

        ' MySQL REPLACE INTO deletes and re-inserts a row when the new row collides on a primary
        ' or unique key of TabellaQuery; without such a collision it simply adds a row.
        g_Comando = "REPLACE INTO TabellaQuery (NomeQuery, Query, TipoValore1, TipoValore2, TipoValore3, TipoValore4, NomeValore1, NomeValore2, NomeValore3, NomeValore4) "
        g_Comando = g_Comando & "VALUES ("
        g_Comando = g_Comando & "@NomeQuery, "
        g_Comando = g_Comando & "@Query, "
        g_Comando = g_Comando & "@TipoValore1, "
        g_Comando = g_Comando & "@TipoValore2, "
        g_Comando = g_Comando & "@TipoValore3, "
        g_Comando = g_Comando & "@TipoValore4, "
        g_Comando = g_Comando & "@NomeValore1, "
        g_Comando = g_Comando & "@NomeValore2, "
        g_Comando = g_Comando & "@NomeValore3, "
        g_Comando = g_Comando & "@NomeValore4 "
        g_Comando = g_Comando & ")"

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@NomeQuery", NomeLUI)
        Comando.Parameters.AddWithValue("@Query", Query.Text)
        Comando.Parameters.AddWithValue("@TipoValore1", TipoValore1.Text)
        Comando.Parameters.AddWithValue("@TipoValore2", TipoValore2.Text)
        Comando.Parameters.AddWithValue("@TipoValore3", TipoValore3.Text)
        Comando.Parameters.AddWithValue("@TipoValore4", TipoValore4.Text)
        Comando.Parameters.AddWithValue("@NomeValore1", NomeValore1.Text)
        Comando.Parameters.AddWithValue("@NomeValore2", NomeValore2.Text)
        Comando.Parameters.AddWithValue("@NomeValore3", NomeValore3.Text)
        Comando.Parameters.AddWithValue("@NomeValore4", NomeValore4.Text)
        Comando.ExecuteNonQuery()
        Comando.Dispose()
        ' The list is rebuilt right away so the saved or renamed entry appears without reopening
        ' the form.
        CaricaGriglia()

        F_MsgBox.Show()
        Exit Sub
    End Sub
    Private Sub Salva_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Salva.LinkClicked
        ' With a name already loaded, this writes over that entry without asking. With no name,
        ' SalvaQuery prompts for one.
        SalvaQuery(NomeQuery.Text)
    End Sub
    Private Sub SalvaConNome_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles SalvaConNome.LinkClicked
        ' Passing an empty string always makes SalvaQuery ask for a name, so a loaded query can be
        ' copied under a new one.
        SalvaQuery("")
    End Sub
    ''' <summary>
    ''' Deletes every TabellaQuery row whose NomeQuery equals the loaded name. It then clears the
    ''' editors and reloads the list. The stored operators and values for that name are left in the
    ''' variable store.
    ''' </summary>
    Private Sub Elimina_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Elimina.LinkClicked
        Dim Comando As New MySqlCommand

        If Trim(NomeQuery.Text) = "" Then
            MsgBox("Attenzione, nessuna query selezionata!", vbCritical)
            Exit Sub
        End If
        ' DefaultButton2 makes No the default answer, so pressing Enter on the prompt does not
        ' delete anything.
        If MsgBox("Attenzione, cancellare la query selezionata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then Exit Sub

        g_Comando = "DELETE From TabellaQuery WHERE NomeQuery = @NomeQuery "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Comando.Parameters.AddWithValue("@NomeQuery", NomeQuery.Text)
        Comando.ExecuteNonQuery()
        Comando.Dispose()
        PulisciCampi()
        CaricaGriglia()

        F_MsgBox.Show()

        Query.Focus()

        Exit Sub
    End Sub
#End Region

#Region "Griglia|Funzioni"
    ''' <summary>
    ''' Rebuilds the saved-query grid with ten unbound text columns. Their index order, 0 for the
    ''' name, 1 for the query, 2 to 5 for the types and 6 to 9 for the names, must match the cell
    ''' indices used in CaricaGriglia and GrigliaFunzioni_Click. The grid is hidden while rebuilding
    ''' so the intermediate states are not drawn.
    ''' </summary>
    Sub DimensionaGriglia()
        'DimensionaGriglia
        GrigliaFunzioni.Visible = False
        GrigliaFunzioni.DataSource = Nothing
        GrigliaFunzioni.RowCount = 1
        GrigliaFunzioni.CurrentCell = Nothing
        GrigliaFunzioni.ColumnCount = 0
        GrigliaFunzioni.Refresh()

        ' These locals shadow the form controls with the same names inside this method. Here
        ' NomeQuery, Query and the rest are grid columns, not the text boxes.
        Dim NomeQuery As New DataGridViewTextBoxColumn
        NomeQuery.HeaderText = "NomeQuery"
        NomeQuery.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim Query As New DataGridViewTextBoxColumn
        Query.HeaderText = "Query"

        Dim TipoValore1 As New DataGridViewTextBoxColumn
        TipoValore1.HeaderText = "TipoValore1"
        Dim TipoValore2 As New DataGridViewTextBoxColumn
        TipoValore2.HeaderText = "TipoValore2"
        Dim TipoValore3 As New DataGridViewTextBoxColumn
        TipoValore3.HeaderText = "TipoValore3"
        Dim TipoValore4 As New DataGridViewTextBoxColumn
        TipoValore4.HeaderText = "TipoValore4"

        Dim NomeValore1 As New DataGridViewTextBoxColumn
        TipoValore1.HeaderText = "NomeValore1"
        Dim NomeValore2 As New DataGridViewTextBoxColumn
        NomeValore2.HeaderText = "NomeValore2"
        Dim NomeValore3 As New DataGridViewTextBoxColumn
        NomeValore3.HeaderText = "NomeValore3"
        Dim NomeValore4 As New DataGridViewTextBoxColumn
        NomeValore4.HeaderText = "NomeValore4"

        GrigliaFunzioni.Columns.Insert(0, NomeQuery)
        GrigliaFunzioni.Columns.Insert(1, Query)

        GrigliaFunzioni.Columns.Insert(2, TipoValore1)
        GrigliaFunzioni.Columns.Insert(3, TipoValore2)
        GrigliaFunzioni.Columns.Insert(4, TipoValore3)
        GrigliaFunzioni.Columns.Insert(5, TipoValore4)

        GrigliaFunzioni.Columns.Insert(6, NomeValore1)
        GrigliaFunzioni.Columns.Insert(7, NomeValore2)
        GrigliaFunzioni.Columns.Insert(8, NomeValore3)
        GrigliaFunzioni.Columns.Insert(9, NomeValore4)

        ' Columns 1 to 9 are hidden and serve only as storage that GrigliaFunzioni_Click copies
        ' back into the editors.
        GrigliaFunzioni.Columns(1).Visible = False
        GrigliaFunzioni.Columns(2).Visible = False
        GrigliaFunzioni.Columns(3).Visible = False
        GrigliaFunzioni.Columns(4).Visible = False
        GrigliaFunzioni.Columns(5).Visible = False
        GrigliaFunzioni.Columns(6).Visible = False
        GrigliaFunzioni.Columns(7).Visible = False
        GrigliaFunzioni.Columns(8).Visible = False
        GrigliaFunzioni.Columns(9).Visible = False

        ' Sorting is disabled, so a header click never reorders rows. The ColumnHeaderMouseClick
        ' handler clears the editors instead.
        GrigliaFunzioni.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaFunzioni.Visible = True
        GrigliaFunzioni.ClearSelection()
    End Sub
    ''' <summary>
    ''' Reads every row of TabellaQuery through the shared ConnessioneDB and adds one grid row for
    ''' each row whose NomeQuery is not an empty string. Values go into the last row just added.
    ''' </summary>
    Sub CaricaGriglia()
        Dim reader As MySqlDataReader
        Dim Comando As New MySqlCommand

        DimensionaGriglia()

        g_Comando = "Select * From TabellaQuery "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        reader = Comando.ExecuteReader
        If reader.HasRows Then
            Do While reader.Read()
                If (reader.Item("NomeQuery") <> "") Then
                    GrigliaFunzioni.Rows.Add()

                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(0).Value = reader.Item("NomeQuery")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(1).Value = reader.Item("Query")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(2).Value = reader.Item("TipoValore1")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(3).Value = reader.Item("TipoValore2")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(4).Value = reader.Item("TipoValore3")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(5).Value = reader.Item("TipoValore4")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(6).Value = reader.Item("NomeValore1")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(7).Value = reader.Item("NomeValore2")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(8).Value = reader.Item("NomeValore3")
                    GrigliaFunzioni.Rows(GrigliaFunzioni.RowCount - 1).Cells(9).Value = reader.Item("NomeValore4")
                End If
            Loop
        End If
        ' The reader must be closed before ConnessioneDB runs another command, because a MySQL
        ' connection allows only one open reader at a time.
        reader.Close()

        GrigliaFunzioni.ClearSelection()
    End Sub
    ''' <summary>
    ''' Runs only when a row is selected and the columns from DimensionaGriglia exist. It copies
    ''' cells 0 to 9 into the editors. Operators and values come from the variable store keyed by
    ''' the name just loaded, which holds what the last successful Esegui for that name stored.
    ''' </summary>
    Private Sub GrigliaFunzioni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaFunzioni.Click
        Dim Riga As Integer

        If GrigliaFunzioni.SelectedRows.Count = 0 Or GrigliaFunzioni.ColumnCount <= 1 Then
            Exit Sub
        End If
        Riga = TrovaRigaSelezionata()
        NomeQuery.Text = GrigliaFunzioni.Rows(Riga).Cells(0).FormattedValue
        Query.Text = GrigliaFunzioni.Rows(Riga).Cells(1).FormattedValue
        TipoValore1.Text = GrigliaFunzioni.Rows(Riga).Cells(2).FormattedValue
        TipoValore2.Text = GrigliaFunzioni.Rows(Riga).Cells(3).FormattedValue
        TipoValore3.Text = GrigliaFunzioni.Rows(Riga).Cells(4).FormattedValue
        TipoValore4.Text = GrigliaFunzioni.Rows(Riga).Cells(5).FormattedValue
        NomeValore1.Text = GrigliaFunzioni.Rows(Riga).Cells(6).FormattedValue
        NomeValore2.Text = GrigliaFunzioni.Rows(Riga).Cells(7).FormattedValue
        NomeValore3.Text = GrigliaFunzioni.Rows(Riga).Cells(8).FormattedValue
        NomeValore4.Text = GrigliaFunzioni.Rows(Riga).Cells(9).FormattedValue

        Operatore1.Text = LeggiVarString("F_Query_Operatore1_" & NomeQuery.Text)
        Operatore2.Text = LeggiVarString("F_Query_Operatore2_" & NomeQuery.Text)
        Operatore3.Text = LeggiVarString("F_Query_Operatore3_" & NomeQuery.Text)
        Operatore4.Text = LeggiVarString("F_Query_Operatore4_" & NomeQuery.Text)
        Valore1.Text = LeggiVarString("F_Query_Valore1_" & NomeQuery.Text)
        Valore2.Text = LeggiVarString("F_Query_Valore2_" & NomeQuery.Text)
        Valore3.Text = LeggiVarString("F_Query_Valore3_" & NomeQuery.Text)
        Valore4.Text = LeggiVarString("F_Query_Valore4_" & NomeQuery.Text)

        Exit Sub
    End Sub
    ''' <summary>
    ''' Returns the index of the first selected row, scanning from the top. It returns 0 when none
    ''' is selected, which is why the click handler checks SelectedRows.Count first.
    ''' </summary>
    Function TrovaRigaSelezionata() As Integer
        Dim i As Integer
        Dim ChiaveContesto As Integer = 0
        For i = 0 To GrigliaFunzioni.RowCount - 1
            If GrigliaFunzioni.Rows(i).Selected = True Then
                GrigliaFunzioni.Rows(i).Selected = True
                ChiaveContesto = i
                Exit For
            End If
        Next
        Return ChiaveContesto
    End Function
    Private Sub GrigliaFunzioni_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles GrigliaFunzioni.KeyPress
        ' Escape, character code 27, clears all editors through PulisciCampi.
        Select Case Asc(e.KeyChar)
            Case 27 ' escape
                PulisciCampi()
        End Select
    End Sub
    Private Sub GrigliaFunzioni_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrigliaFunzioni.KeyDown
        ' Suppressing Enter stops the DataGridView from moving the current cell to the next row.
        ' Handled is set for every key.
        If e.KeyCode = Keys.Return Then e.SuppressKeyPress = True ' enter
        e.Handled = True
    End Sub
    Private Sub GrigliaFunzioni_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaFunzioni.ColumnHeaderMouseClick
        PulisciCampi()
    End Sub
#End Region

#Region "Timer"
    Private Sub TimerLabelComandoEseguito_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLabelComandoEseguito.Tick
        ' The timer acts once: it hides the label and stops, and Esegui starts it again on the
        ' next success.
        LabelComandoEseguito.Visible = False
        TimerLabelComandoEseguito.Stop()
    End Sub
#End Region

#Region "Esporta"
    ''' <summary>
    ''' Builds the header-row range for Excel by joining CorrispondenzaLetteraNumero(n) &amp; "1"
    ''' for n = 1 up to the number of visible columns, separated by ':'. It then removes the
    ''' trailing ':'. With three visible columns the result is three row-1 cell names joined by two
    ''' colons. With no visible columns the string is empty and Substring(0, -1) throws.
    ''' </summary>
    Function CreaStringaEsportazioneExcel() As String
        Dim i As Integer
        Dim StringaTMP As String = ""
        Dim Contatore As Integer = 0

        For i = 0 To Griglia.ColumnCount - 1
            If Griglia.Columns(i).Visible = True Then
                Contatore = Contatore + 1
                StringaTMP = StringaTMP & CorrispondenzaLetteraNumero(Contatore) & "1" & ":"
            End If
        Next

        StringaTMP = StringaTMP.Substring(0, StringaTMP.Length - 1)
        Return StringaTMP
    End Function
    ''' <summary>
    ''' Late-bound COM automation of Excel through CreateObject, so Excel must be installed on the
    ''' machine. Row 1 holds the headers and grid row t goes to sheet row t + 2. Each row is written
    ''' in two passes over the visible columns, number formats first and then values, so a "@" text
    ''' format is already in place when the value arrives. Any error goes to L0, which reports it
    ''' and offers the text export instead.
    ''' </summary>
    Sub EsportaExcel()
        Dim i As Integer
        Dim t As Integer
        Dim TipoTMP As String
        Dim NumeroPerCella As Integer

        On Error GoTo L0

        If Griglia.RowCount = 0 Then
            MsgBox("Attenzione, nessun record da esportare!", vbCritical)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "File EXCEL|*.xlsx"
        SaveFileDialog1.FileName = "BelneNix_" & NomeQuery.Text
        SaveFileDialog1.Title = "Seleziona percorso salvataggio file xlsx"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Dim XlsName As String = SaveFileDialog1.FileName
            ' The progress bar advances one step per exported grid row, so its maximum is the row
            ' count.
            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0

            If File.Exists(XlsName) = True Then
                ' The existing file is removed first so that SaveAs never finds a file already at
                ' that path.
                File.Delete(XlsName)
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim objAppExcel, objBook, objSheet
            objAppExcel = CreateObject("Excel.Application")
            objBook = objAppExcel.Workbooks.Add
            objSheet = objBook.Worksheets(1)

            i = 0
            For t = 0 To Griglia.ColumnCount - 1
                If Griglia.Columns(t).Visible = True Then
                    i = i + 1
                    ' The header cell takes the part of HeaderText before '$'. The column width is
                    ' the grid column's pixel width divided by 6, so a 120-pixel column becomes a
                    ' width of 20.
                    objSheet.Range(CorrispondenzaLetteraNumero(i) & "1").Value = EstraiDatiIntestazioneColonna(Griglia.Columns(t).HeaderText, "Nome")
                    objSheet.Range(CorrispondenzaLetteraNumero(i) & "1").ColumnWidth = Griglia.Columns(t).Width / 6
                End If
            Next
            'CELLE DELLE INTESTAZIONI
            objSheet.Range(CreaStringaEsportazioneExcel).Font.Bold = True
            ' CreaStringaEsportazioneExcel is recomputed for each of these three calls, and each
            ' call returns the same header range.
            objSheet.Range(CreaStringaEsportazioneExcel).Interior.Color = Color.Gray
            objSheet.Range(CreaStringaEsportazioneExcel).Font.Color = Color.White

            For t = 0 To Griglia.RowCount - 1
                i = 0
                For a = 0 To Griglia.ColumnCount - 1
                    If Griglia.Columns(a).Visible = True Then
                        i = i + 1
                        ' The type is the part of the header after '$'. TEXT and any unlisted or
                        ' missing type get the text format "@", DOUBLE gets g_FormatoNumeri, and
                        ' LONG or INTEGER get "###,###,##0". A header without '$' therefore
                        ' exports as text.
                        TipoTMP = EstraiDatiIntestazioneColonna(Griglia.Columns(a).HeaderText, "Tipo")
                        If TipoTMP = "TEXT" Then
                            objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).NumberFormat = "@"
                        Else
                            If TipoTMP = "DOUBLE" Then
                                objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).NumberFormat = g_FormatoNumeri
                            Else
                                If TipoTMP = "LONG" Or TipoTMP = "INTEGER" Then
                                    objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).NumberFormat = "###,###,##0"
                                Else
                                    objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).NumberFormat = "@"
                                End If
                            End If
                        End If
                    End If
                Next
                'impostazione FORMATO CELLE
                i = 0
                For a = 0 To Griglia.ColumnCount - 1
                    If Griglia.Columns(a).Visible = True Then
                        i = i + 1
                        TipoTMP = EstraiDatiIntestazioneColonna(Griglia.Columns(a).HeaderText, "Tipo")
                        If TipoTMP = "TEXT" Then
                            objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).Value = Griglia.Rows(t).Cells(a).FormattedValue
                        Else
                            If (TipoTMP = "DOUBLE") Or (TipoTMP = "LONG") Or (TipoTMP = "INTEGER") Then
                                ' For the numeric types, a value for which ConvertiInNumero
                                ' returns 0 is written as an empty cell, so a grid value of 0
                                ' appears blank in the sheet.
                                If ConvertiInNumero(Griglia.Rows(t).Cells(a).FormattedValue) <> 0 Then
                                    objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).Value = ConvertiInNumero(Griglia.Rows(t).Cells(a).FormattedValue)
                                Else
                                    objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).Value = ""
                                End If
                            Else
                                objSheet.Range(CorrispondenzaLetteraNumero(i) & t + 2).Value = Griglia.Rows(t).Cells(a).FormattedValue
                            End If
                        End If
                    End If
                Next
                'EXPORT PER OGNI RIGA
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Next 'GRIGLIA

            ' The workbook is saved to the chosen path before Excel is closed with Quit.
            objBook.SaveAs(XlsName)
            objAppExcel.Quit()
            Me.Cursor = Cursors.Default
            MsgBox("Esportazione completata!", vbInformation)

            ' TimerProgressBarEsportazione resets the bar to 0 on its first tick and then stops.
            TimerProgressBarEsportazione.Start()

            Me.BringToFront()
        End If

        On Error GoTo 0
        Exit Sub
L0:
        Me.Cursor = Cursors.Default
        ' Error 57 gets its own "file in use" message, and every other error shows its number and
        ' description.
        If Err.Number = 57 Then
            MsgBox("File in uso!", vbCritical)
        Else
            MsgBox("Esportazione completata con errori:" & vbCrLf & Err.Number & " - " & Err.Description, vbExclamation)

        End If
        ' After any Excel failure the same grid data can still be written through EsportaTXT.
        If MsgBox("Esportare i dati in un file di testo?", vbQuestion + vbYesNo) = vbYes Then EsportaTXT()

    End Sub
    ''' <summary>
    ''' Writes one line per grid row, each visible column's FormattedValue followed by ';'. A row
    ''' with "abc" and "12" becomes "abc;12;". No header line is written. L0 is empty, so an error
    ''' ends the export with no message.
    ''' </summary>
    Sub EsportaTXT()
        Dim XlsName As String
        Dim Scrivi As IO.StreamWriter
        Dim i As Integer
        Dim t As Integer
        Dim RigaTMP As String

        On Error GoTo L0

        SaveFileDialog1.Filter = "File TXT|*.txt"
        SaveFileDialog1.FileName = "BelneNix_" & NomeQuery.Text

        SaveFileDialog1.Title = "Seleziona percorso salvataggio file txt"
        SaveFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)

        If SaveFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            XlsName = SaveFileDialog1.FileName
            ProgressBarMenu.Maximum = Griglia.RowCount
            ProgressBarMenu.Value = 0

            If File.Exists(XlsName) = True Then
                File.Delete(XlsName)
            End If

            Me.Cursor = Cursors.WaitCursor

            ' The append flag has no visible effect here because any existing file was deleted
            ' just above, so the writer always starts a new file.
            Scrivi = New IO.StreamWriter(XlsName, True)

            RigaTMP = ""
            For t = 0 To Griglia.RowCount - 1
                For a = 0 To Griglia.ColumnCount - 1
                    If Griglia.Columns(a).Visible = True Then 'escludo le colonne invisibili
                        RigaTMP = RigaTMP & Griglia.Rows(t).Cells(a).FormattedValue & ";"
                    End If
                Next
                Scrivi.WriteLine(RigaTMP) 'EXPORT PER OGNI RIGA
                RigaTMP = ""
                ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            Next 'GRIGLIA
            Scrivi.Close()
            Me.Cursor = Cursors.Default
            MsgBox("Esportazione completata!", vbInformation)

            TimerProgressBarEsportazione.Start()

            Me.BringToFront()

        End If

        On Error GoTo 0
        Exit Sub
L0:
    End Sub
    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        ' The export button always tries Excel first; the text export is reached only from
        ' EsportaExcel's error path.
        EsportaExcel()
    End Sub
    Private Sub TimerProgressBarEsportazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        ' Stopping and disabling together leave the timer off until an export starts it again.
        TimerProgressBarEsportazione.Enabled = False
    End Sub
    ''' <summary>
    ''' Splits a header such as "Importo$DOUBLE" on '$', dropping empty pieces. "Nome" or any other
    ''' selector returns "Importo", and "Tipo" returns "DOUBLE". A header without '$' yields an
    ''' empty type. "$DOUBLE" yields Nome "DOUBLE" and an empty type. A blank header returns ""
    ''' before splitting, while a header made only of '$' leaves no pieces, so indexing element 0
    ''' throws.
    ''' </summary>
    Function EstraiDatiIntestazioneColonna(ByVal StringaTMP As String, ByVal CosaEstrarreTMP As String) As String
        Dim RisultatoTMP2 As String = ""
        Dim ArrayTMP1() As String
        If Trim(StringaTMP) = "" Then Return ""

        ArrayTMP1 = StringaTMP.Split("$".ToCharArray, StringSplitOptions.RemoveEmptyEntries)

        Select Case CosaEstrarreTMP
            Case "Nome"
                RisultatoTMP2 = ArrayTMP1(0)
            Case "Tipo"
                If ArrayTMP1.Length > 1 Then RisultatoTMP2 = ArrayTMP1(1)
            Case Else
                RisultatoTMP2 = ArrayTMP1(0)
        End Select

        Return RisultatoTMP2
    End Function

#End Region

End Class
