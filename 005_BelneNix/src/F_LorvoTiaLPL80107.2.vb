' Shows and maintains a polishing-machine work log stored in the MySQL table
' TabellaLavorazioniLorvoTia. On load the form restores its saved FTP fields, fills its combos and
' then rebuilds the grid of work entries from that table. If the grid query raises error 5, the
' handler creates the table or adds its missing columns and then runs the query again. CampoDB
' turns the type keywords used by the table builder into MySQL column fragments. The form relies
' on the shared connection ConnessioneDB, the command buffer g_Comando and the flag
' AggiornaComboFormati, which is set outside this file and is read on activation.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps a type keyword to a column fragment: CampoDB("Formato", "TEXT", "256") gives "Formato
    ''' VARCHAR(256)" and CampoDB("Data", "DATE", "") gives "Data DATE". A keyword matching no Case
    ''' leaves both name and type empty, so the fragment carries no column name.
    ''' </summary>
    Public Function CampoDB(ByVal NomeCampo As String, ByVal TipoCampo As String, ByVal LunghezzaCampo As String) As String
        Dim StringaCampo As String = ""
        Dim NomeCampoConTipoCampo As String = ""
        Dim TipoCampoSQL As String = ""
        Select Case TipoCampo
            Case "COUNTER PRIMARY KEY"
                ' The key case wraps the fragment in parentheses, opening before the name and
                ' closing after the type, for example "(Id INT IDENTITY (1,1) PRIMARY KEY)".
                NomeCampoConTipoCampo = "(" & NomeCampo
                TipoCampoSQL = "INT IDENTITY (1,1) PRIMARY KEY)"
            Case "TEXT"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "VARCHAR"
            Case "INTEGER"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "SMALLINT"
            Case "LONG"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "INT"
            Case "DOUBLE"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "DOUBLE"
            Case "DATE"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "DATE"
            Case "DATETIME"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "DATETIME"
            Case "MEMO"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "MEDIUMTEXT"
            Case "LONGBINARY"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "LONGTEXT"
            Case "BOOLEAN"
                NomeCampoConTipoCampo = NomeCampo
                TipoCampoSQL = "BOOLEAN"
        End Select

        StringaCampo = NomeCampoConTipoCampo & " " & TipoCampoSQL

        ' The length is added after whatever type text was chosen, so it follows the closing
        ' parenthesis in the key case.
        If LunghezzaCampo <> "" Then
            StringaCampo = StringaCampo & "(" & LunghezzaCampo & ")"
        End If

        Return StringaCampo
    End Function

    ''' <summary>
    ''' Builds one batch of statements: a CREATE TABLE holding only the auto-increment key Indice,
    ''' then one ALTER per column with ADD COLUMN IF NOT EXISTS. Running it again adds only the
    ''' columns that are still missing and leaves existing columns and rows unchanged. The server
    ''' must accept several statements in one command as well as that ALTER clause.
    ''' </summary>
    Public Sub CreaTabellaLavorazioniLorvoTia()
        ' Every error up to the closing statement is ignored, so the caller gets no signal when
        ' creation fails.
        On Error Resume Next
        Dim MYSQLCommand As New MySqlCommand
        Dim NomeTabella As String
        NomeTabella = "TabellaLavorazioniLorvoTia"
        ' g_Comando is a shared buffer, and this assignment replaces whatever it held before.
        g_Comando = "CREATE TABLE IF NOT EXISTS " & NomeTabella & " (Indice MEDIUMINT UNSIGNED NOT NULL AUTO_INCREMENT, PRIMARY KEY (Indice));"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Data", "DATE", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Commessa", "LONG", "") & ";"
        ' Each of the three shifts gets entry, exit, square metres, hours and minutes columns, and
        ' each of these maps to INT through the LONG keyword.
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno1", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno2", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("EntrataTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("UscitaTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQProdottiTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("OreLavorateTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MinutiLavoratiTurno3", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("MQTotali", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Formato", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("Stato", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("IndiceAnagrafica", "LONG", "") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("CodiceAnagrafica", "TEXT", "256") & ";"
        g_Comando = g_Comando & "ALTER TABLE " & NomeTabella & " ADD COLUMN IF NOT EXISTS " & CampoDB("RagioneSociale", "TEXT", "256") & ";"
        ' A single ExecuteNonQuery sends the whole batch over ConnessioneDB, which has to be open
        ' already.
        MYSQLCommand.CommandText = g_Comando
        MYSQLCommand.Connection = ConnessioneDB
        MYSQLCommand.ExecuteNonQuery()
        MYSQLCommand.Dispose()
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Reads the section named after the form from ResizeForm.ini in the shared folder. With
    ''' Full=No it applies the saved size and centres the form. With Full=Si it maximizes the form.
    ''' With any other value, or with no file, the form keeps its designer size.
    ''' </summary>
    Private Sub F_LorvoTiaLPL80107_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "No" Then
                Width = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Width", "", False))
                Height = CInt(LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Height", "", False))
                ' The form is centred with integer division: a working area 1080 high and a form
                ' 600 high give Top = 540 - 300 = 240.
                Top = My.Computer.Screen.WorkingArea.Height \ 2 - Height \ 2
                Left = My.Computer.Screen.WorkingArea.Width \ 2 - Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Name, "Full", "", False) = "Si" Then
                WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub F_LorvoTiaLPL80107_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Reloads the formats combo only when the flag has been raised, then clears the flag so
        ' that later activations skip the reload.
        If AggiornaComboFormati = True Then
            CaricaComboFormati()
            AggiornaComboFormati = False
        End If
    End Sub

    Private Sub F_LorvoTiaLPL80107_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Salvataggio delle dimensioni e dello stato del Form
        SalvaDimensioniDelForm(Name, CStr(Width), CStr(Height), WindowState)
        ' The four FTP fields are saved trimmed under keys prefixed with the form name. Load reads
        ' the same keys back, so the names must match on both sides.
        ScriviVarString("F_LorvoTiaLPL80107_UrlFTPDownload", Trim(UrlFTPDownload.Text))
        ScriviVarString("F_LorvoTiaLPL80107_UrlFTPUpload", Trim(UrlFTPUpload.Text))
        ScriviVarString("F_LorvoTiaLPL80107_UserFTP", Trim(UserFTP.Text))
        ScriviVarString("F_LorvoTiaLPL80107_PasswordFTP", Trim(PasswordFTP.Text))
        'Chiude il form dipendente dei dati commessa
        On Error Resume Next
        ' Errors raised while disposing the dependent order-data form are ignored, so the form
        ' still closes.
        F_LorvoTiaLPL80107_DatiCommessa.Dispose()
        On Error GoTo 0
    End Sub

    Private Sub F_LorvoTiaLPL80107_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        Else
            'Nessuna icona da impostare
        End If
        Me.Text = "BelneNix    -    LorvoTia (Lucidatrice LPL 80/107)"
        ' Reads back the values saved in FormClosing.
        UrlFTPDownload.Text = LeggiVarString("F_LorvoTiaLPL80107_UrlFTPDownload")
        UrlFTPUpload.Text = LeggiVarString("F_LorvoTiaLPL80107_UrlFTPUpload")
        UserFTP.Text = LeggiVarString("F_LorvoTiaLPL80107_UserFTP")
        PasswordFTP.Text = LeggiVarString("F_LorvoTiaLPL80107_PasswordFTP")
        ' The date field defaults to today in short-date format.
        Data.Text = FormatDateTime(Now.Date, DateFormat.ShortDate)
        CaricaComboFormati()
        CaricaComboRagioneSociale()
        CaricaComboRagioneSocialeCommesseFuture()
        ' The grids are filled after the combos have been loaded.
        AggiornaGrigliaLavorazioniDaInviare()
        AggiornaGrigliaCommesseFuture()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call: hide it, unbind it, drop its columns, query
    ''' the table, define ten columns, bind them and show the grid again. Error 5 sends control to
    ''' the handler at the end, which creates the table and jumps back to the label; any other error
    ''' only shows a message.
    ''' </summary>
    Public Sub AggiornaGrigliaLavorazioniDaInviare()
        On Error GoTo InizializzazioneErrata
ProseguimentoDopoInizializzazioneErrata:
        ' The grid stays hidden while it is rebuilt and is shown again only after binding.
        GrigliaLavorazioniDaInviare.Visible = False

        GrigliaLavorazioniDaInviare.DataSource = Nothing
        GrigliaLavorazioniDaInviare.RowCount = 1
        GrigliaLavorazioniDaInviare.CurrentCell = Nothing
        ' Setting ColumnCount to zero removes the previous columns, so the inserts below always
        ' start from an empty grid at fixed indexes.
        GrigliaLavorazioniDaInviare.ColumnCount = 0

        GrigliaLavorazioniDaInviare.Refresh()
        ' With generation turned off, only the columns defined below appear, each one bound to the
        ' table through its DataPropertyName.
        GrigliaLavorazioniDaInviare.AutoGenerateColumns = False
        Dim Sql As String

        ' Leaves out rows whose Stato equals StatoTerminata or 'TMP', as well as rows with a NULL
        ' Stato, since a comparison with NULL is not true. Rows are sorted newest date first, then
        ' by highest Indice.
        Sql = "Select * From " & "TabellaLavorazioniLorvoTia" & " WHERE Indice > 0 and Stato <> @StatoTerminata and Stato <> 'TMP' order by Data DESC, Indice DESC "

        Dim Data_Set As New DataSet
        Dim da As New MySqlDataAdapter(Sql, ConnessioneDB)
        ' When StatoTerminata is Nothing, an empty string is bound in its place.
        da.SelectCommand.Parameters.AddWithValue("@StatoTerminata", If(StatoTerminata, ""))
        da.Fill(Data_Set, "TabellaLavorazioniLorvoTia")

        Dim ColIndice As New DataGridViewTextBoxColumn
        ColIndice.DataPropertyName = "Indice"
        ColIndice.HeaderText = "Indice"
        ColIndice.Name = "Indice"

        Dim ColCommessa As New DataGridViewTextBoxColumn
        ColCommessa.DataPropertyName = "Commessa"
        ColCommessa.HeaderText = "Commessa"
        ColCommessa.Name = "Commessa"
        ' Column widths copy the widths of the matching input controls, so the grid lines up under
        ' the entry fields.
        ColCommessa.Width = Commessa.Width

        Dim ColData As New DataGridViewTextBoxColumn
        ColData.DataPropertyName = "Data"
        ColData.HeaderText = "Data"
        ColData.Name = "Data"
        ColData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColData.Width = Data.Width

        Dim ColMQTotali As New DataGridViewTextBoxColumn
        ColMQTotali.DataPropertyName = "MQTotali"
        ColMQTotali.HeaderText = "MQ"
        ColMQTotali.Name = "MQTotali"
        ColMQTotali.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColMQTotali.Width = MQTotali.Width + 1

        Dim ColFormato As New DataGridViewTextBoxColumn
        ColFormato.DataPropertyName = "Formato"
        ColFormato.HeaderText = "Formato"
        ColFormato.Name = "Formato"
        ' The Formato column spans the format combo plus the ConfiguraFormati button, plus one
        ' pixel.
        ColFormato.Width = Formato.Width + ConfiguraFormati.Width + 1

        Dim ColIndiceAnagrafica As New DataGridViewTextBoxColumn
        ColIndiceAnagrafica.DataPropertyName = "IndiceAnagrafica"
        ColIndiceAnagrafica.HeaderText = "IndiceAnagrafica"
        ColIndiceAnagrafica.Name = "IndiceAnagrafica"

        Dim ColCodice As New DataGridViewTextBoxColumn
        ColCodice.DataPropertyName = "CodiceAnagrafica"
        ColCodice.HeaderText = "Cod."
        ColCodice.Name = "CodiceAnagrafica"
        ColCodice.Width = CodiceAnagrafica.Width

        Dim ColRagioneSociale As New DataGridViewTextBoxColumn
        ColRagioneSociale.DataPropertyName = "RagioneSociale"
        ColRagioneSociale.HeaderText = "Ragione Sociale"
        ColRagioneSociale.Name = "RagioneSociale"
        ColRagioneSociale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColStato As New DataGridViewTextBoxColumn
        ColStato.DataPropertyName = "Stato"
        ColStato.HeaderText = "Stato"
        ColStato.Name = "Stato"
        ' Stato is drawn in bold, underlined blue text.
        ColStato.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold Or FontStyle.Underline)
        ColStato.DefaultCellStyle.ForeColor = Color.FromArgb(0, 0, 255)
        ColStato.Width = 150

        ' An image column with no data binding shows the same PulsantePerImmagine image on every
        ' row.
        Dim ColPulsantePerImmagine As New DataGridViewImageColumn
        ColPulsantePerImmagine.Image = PulsantePerImmagine.Image
        ColPulsantePerImmagine.DataPropertyName = ""
        ColPulsantePerImmagine.HeaderText = ""
        ColPulsantePerImmagine.Name = ""
        ColPulsantePerImmagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColPulsantePerImmagine.Width = ResetCampiAnagrafica.Width

        ' The insert order sets the indexes used below: 0 is Indice and 5 is IndiceAnagrafica, and
        ' both are hidden after binding.
        GrigliaLavorazioniDaInviare.Columns.Insert(0, ColIndice)
        GrigliaLavorazioniDaInviare.Columns.Insert(1, ColData)
        GrigliaLavorazioniDaInviare.Columns.Insert(2, ColCommessa)
        GrigliaLavorazioniDaInviare.Columns.Insert(3, ColMQTotali)
        GrigliaLavorazioniDaInviare.Columns.Insert(4, ColFormato)
        GrigliaLavorazioniDaInviare.Columns.Insert(5, ColIndiceAnagrafica)
        GrigliaLavorazioniDaInviare.Columns.Insert(6, ColCodice)
        GrigliaLavorazioniDaInviare.Columns.Insert(7, ColRagioneSociale)
        GrigliaLavorazioniDaInviare.Columns.Insert(8, ColStato)
        GrigliaLavorazioniDaInviare.Columns.Insert(9, ColPulsantePerImmagine)

        GrigliaLavorazioniDaInviare.DataSource = Data_Set.Tables("TabellaLavorazioniLorvoTia").DefaultView

        GrigliaLavorazioniDaInviare.Columns(0).Visible = False 'Nasconde la colonna Indice (Campo chiave autoincrementale)
        GrigliaLavorazioniDaInviare.Columns(5).Visible = False 'Nasconde la colonna IndiceAnagrafica
        Dim i As Integer
        ' Sorting is turned off on every column, so the order from the SQL query stays in place.
        For i = 0 To GrigliaLavorazioniDaInviare.ColumnCount - 1
            GrigliaLavorazioniDaInviare.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next i
        GrigliaLavorazioniDaInviare.Visible = True
        ' Clearing the selection leaves no row highlighted after binding.
        GrigliaLavorazioniDaInviare.ClearSelection()
        On Error GoTo 0
        Exit Sub
InizializzazioneErrata:
        ' Error 5 shows its message, creates or extends the table, and then resumes at the label
        ' to run the query again.
        If Err.Number = 5 Then
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            CreaTabellaLavorazioniLorvoTia()
            GoTo ProseguimentoDopoInizializzazioneErrata
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical)
        End If
    End Sub

End Class
