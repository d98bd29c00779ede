' Drives the import setup form: the user picks the software, the kind of source database (MS
' Access file, SQL Server or in Cloud) and its parameters, and the form checks them.
' ControllaSeDatiValorizzati only checks that the needed fields are filled.
' ControllaCorrettezzaDatiAccount verifies the account on the DBUtenti server and stores the
' target database name, licence and VAT number in globals. The archive checks open the chosen
' source and store its VAT number in g_PartitaIvaDBCliente. ControllaCodiciDuplicati opens the
' chosen source on the shared ConnessioneDBOrigine and lists article codes that occur more than
' once.
Imports System.Data.OleDb

Partial Public Class MeltaRix
    Inherits System.Windows.Forms.Form

    Private Sub MeltaRix_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Colonna dei codici articolo già inviati, letta da CopiaTabellaInMySql_Dati per scartare i duplicati
        CodiciArticoloInviati.Columns.Add("CodiceArticolo")

        ' Setting SelectedIndex raises TipoDatabase_SelectedIndexChanged, so the parameter box of
        ' the first listed database type is shown from the start.
        Software.SelectedIndex = 0
        TipoDatabase.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Any text other than the three known types hides all three boxes.
    ''' </summary>
    Private Sub TipoDatabase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipoDatabase.SelectedIndexChanged
        'I tre riquadri dei parametri stanno nella stessa posizione: si vede solo quello del tipo scelto
        GroupBoxParametriAccess.Visible = (TipoDatabase.Text = "MS Access")
        GroupBoxParametriSQLServer.Visible = (TipoDatabase.Text = "SQL Server")
        GroupBoxParametriCloud.Visible = (TipoDatabase.Text = "in Cloud")
    End Sub

    Private Sub SelezionaDatabaseMSAccess_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelezionaDatabaseMSAccess.Click
        ' FileName is cleared so no earlier path is proposed; on Cancel the path box and its label
        ' stay as they were.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Database Microsoft Access (*.mdb)|*.mdb"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            PercorsoDatabaseMSAccess.Text = OpenFileDialog1.FileName
            LabelPercorsoDatabase.Visible = False
        End If
    End Sub

    '##################################################
    '# Gestione delle label scritte sopra le caselle vuote
    '#
    Private Sub LabelParametri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelIndirizzoSQLLocale.Click, LabelPortaSQLLocale.Click, LabelNomeDatabaseSQLLocale.Click, LabelUtenteSQLLocale.Click, LabelPasswordSQLLocale.Click, LabelCloudCode.Click, LabelPasswordCloud.Click
        ' sender is the clicked label, used late bound: it is hidden and focus moves to the box
        ' that CasellaDellaLabel pairs with it.
        sender.Visible = False
        CasellaDellaLabel(sender).Focus()
    End Sub

    Private Sub CaselleParametri_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndirizzoSQLLocale.Leave, PortaSQLLocale.Leave, NomeDatabaseSQLLocale.Leave, UtenteSQLLocale.Leave, PasswordSQLLocale.Leave, CloudCode.Leave, PasswordAccessoCloud.Leave
        'Lasciando la casella vuota ricompare la sua label
        For Each LabelTMP As Label In New Label() {LabelIndirizzoSQLLocale, LabelPortaSQLLocale, LabelNomeDatabaseSQLLocale, LabelUtenteSQLLocale, LabelPasswordSQLLocale, LabelCloudCode, LabelPasswordCloud}
            ' Only the label paired with the box being left is touched; a box holding only spaces
            ' keeps its label hidden, since the test is on the untrimmed text.
            If CasellaDellaLabel(LabelTMP) Is sender Then LabelTMP.Visible = (sender.Text = "")
        Next
    End Sub

    Private Function CasellaDellaLabel(ByVal LabelTMP As Label) As TextBox
        ' The pairing goes by control name; LabelPasswordCloud, and any label not listed, falls to
        ' Case Else and maps to PasswordAccessoCloud.
        Select Case LabelTMP.Name
            Case "LabelIndirizzoSQLLocale" : Return IndirizzoSQLLocale
            Case "LabelPortaSQLLocale" : Return PortaSQLLocale
            Case "LabelNomeDatabaseSQLLocale" : Return NomeDatabaseSQLLocale
            Case "LabelUtenteSQLLocale" : Return UtenteSQLLocale
            Case "LabelPasswordSQLLocale" : Return PasswordSQLLocale
            Case "LabelCloudCode" : Return CloudCode
            Case Else : Return PasswordAccessoCloud
        End Select
    End Function

    Public Function ControllaSeDatiValorizzati() As Boolean
        'Software, tipo database, account e password sempre; i parametri di connessione del tipo di database scelto
        ControllaSeDatiValorizzati = False
        ' Blank means empty after Trim. The function returns False at the first blank field, so
        ' for SQL Server an empty port alone gives False. A database type outside the three cases
        ' passes with only the four common fields.
        If Trim(Software.Text) = "" Or Trim(TipoDatabase.Text) = "" Or Trim(Account.Text) = "" Or Trim(Password.Text) = "" Then Exit Function
        Select Case TipoDatabase.Text
            Case "MS Access"
                If Trim(PercorsoDatabaseMSAccess.Text) = "" Then Exit Function
            Case "SQL Server"
                If Trim(IndirizzoSQLLocale.Text) = "" Or Trim(PortaSQLLocale.Text) = "" Or Trim(NomeDatabaseSQLLocale.Text) = "" Or Trim(UtenteSQLLocale.Text) = "" Or Trim(PasswordSQLLocale.Text) = "" Then Exit Function
            Case "in Cloud"
                If Trim(CloudCode.Text) = "" Or Trim(PasswordAccessoCloud.Text) = "" Then Exit Function
        End Select
        ControllaSeDatiValorizzati = True
    End Function

    Public Function ControllaCorrettezzaDatiAccount(ByVal AccountTMP As String, ByVal PasswordTMP As String) As Boolean
        Dim Connessione As New OleDbConnection
        Dim Comando As New OleDbCommand
        Dim Reader As OleDbDataReader

        'Setto il valore di ritorno come "NON CORRETTO"
        ControllaCorrettezzaDatiAccount = False

        On Error GoTo Errore

        'Verifico l'account del software BelneNix e la sua licenza nel DBUtenti del SERVER SQL
        g_StringaConnessioneDBUtenti = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=DBUtenti;User Id=YOUR_DBUTENTI_USER;Password=YOUR_DBUTENTI_PASSWORD;"
        Connessione.ConnectionString = g_StringaConnessioneDBUtenti
        Connessione.Open()

        ' OleDb binds the ? markers by position, not by name, so the two AddWithValue calls must
        ' stay in the order Account then Password.
        g_Comando = "Select NomeDB, UtenteDB, Tipo, Scadenza, PartitaIva FROM AttivazioniBelneNix WHERE Account = ? and Password = ? "
        Comando.CommandText = g_Comando
        Comando.Connection = Connessione
        Comando.Parameters.AddWithValue("@Account", AccountTMP)
        Comando.Parameters.AddWithValue("@Password", PasswordTMP)

        Reader = Comando.ExecuteReader
        If Reader.HasRows Then
            ' When several rows match, only the first is read.
            Reader.Read()
            'Un account senza scadenza non è corretto
            If Not IsDBNull(Reader.Item("Scadenza")) Then
                'Database dati di destinazione ("<nome>_dati"; il database file è "<nome>_file")
                g_NomeDatabase = Reader.Item("NomeDB")
                g_UtenteDatabase = Reader.Item("UtenteDB")
                ' Scadenza goes through DateValue, while a null Tipo or PartitaIva becomes an
                ' empty string instead of failing the check.
                g_ScadenzaLicenza = DateValue(Reader.Item("Scadenza"))
                If Not IsDBNull(Reader.Item("Tipo")) Then g_TipoLicenza = Reader.Item("Tipo") Else g_TipoLicenza = ""
                If Not IsDBNull(Reader.Item("PartitaIva")) Then g_PartitaIvaAccountCliente = Reader.Item("PartitaIva") Else g_PartitaIvaAccountCliente = ""
                ControllaCorrettezzaDatiAccount = True
            End If
        End If
        Reader.Close()
        Connessione.Close()
        On Error GoTo 0
        Exit Function
Errore:
        'Server non raggiungibile o dati non leggibili: l'account non è verificato
        ControllaCorrettezzaDatiAccount = False
    End Function

    Public Function ControllaCorrettezzaArchivio() As Boolean
        Dim connessione As New OleDbConnection
        Dim comando As New OleDbCommand
        Dim Reader As OleDbDataReader

        ControllaCorrettezzaArchivio = False
        ' The file test comes before On Error, so a missing path returns False without any attempt
        ' to open it.
        If Not System.IO.File.Exists(PercorsoDatabaseMSAccess.Text) Then Exit Function

        On Error GoTo Hell

        'Un archivio compatibile si apre con la password degli archivi e contiene la tabella delle configurazioni
        connessione.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio
        ' A wrong g_PasswordArchivio or a file that is not an Access database makes Open fail, and
        ' the handler returns False.
        connessione.Open()

        comando.CommandText = "Select * from TabellaConfigurazioni where indice > 0 "
        comando.Connection = connessione
        Reader = comando.ExecuteReader
        ' An empty TabellaConfigurazioni still returns True; g_PartitaIvaDBCliente changes only
        ' when a row exists with a non-null PIva, otherwise it keeps its previous value.
        If Reader.HasRows Then
            Reader.Read()
            If Not IsDBNull(Reader.Item("PIva")) Then g_PartitaIvaDBCliente = Reader.Item("PIva")
        End If
        Reader.Close()
        connessione.Close()
        ControllaCorrettezzaArchivio = True
        On Error GoTo 0
        Exit Function
Hell:
        ControllaCorrettezzaArchivio = False
        ' Closes the connection when the failure came after Open.
        If connessione.State = ConnectionState.Open Then connessione.Close()
    End Function

    Public Function ControllaCorrettezzaDatabaseSQLServerLocale() As Boolean
        Dim connessione As New OleDbConnection
        Dim comando As New OleDbCommand
        Dim Reader As OleDbDataReader

        ControllaCorrettezzaDatabaseSQLServerLocale = False

        On Error GoTo Hell

        'Un database compatibile si apre con i parametri inseriti e contiene la tabella delle configurazioni
        connessione.ConnectionString = "provider=sqloledb;Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";User Id=" + UtenteSQLLocale.Text + ";Password=" + PasswordSQLLocale.Text + ";"
        ' Address and port are joined with a comma, the server,port form sqloledb accepts; the
        ' rest of the check matches ControllaCorrettezzaArchivio.
        connessione.Open()

        comando.CommandText = "Select * from TabellaConfigurazioni where indice > 0 "
        comando.Connection = connessione
        Reader = comando.ExecuteReader
        If Reader.HasRows Then
            Reader.Read()
            If Not IsDBNull(Reader.Item("PIva")) Then g_PartitaIvaDBCliente = Reader.Item("PIva")
        End If
        Reader.Close()
        connessione.Close()
        ControllaCorrettezzaDatabaseSQLServerLocale = True
        On Error GoTo 0
        Exit Function
Hell:
        ControllaCorrettezzaDatabaseSQLServerLocale = False
        If connessione.State = ConnectionState.Open Then connessione.Close()
    End Function

    ''' <summary>
    ''' Uses the shared ConnessioneDBOrigine, opened and closed within this handler; with a database
    ''' type outside the three cases no branch runs, and the connection keeps its previous string.
    ''' </summary>
    Private Sub ControllaCodiciDuplicati_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ControllaCodiciDuplicati.Click
        Dim Comando As New OleDbCommand
        Dim Reader As OleDbDataReader
        Dim Elenco As String = ""

        'L'archivio scelto si verifica e si apre come in Importa
        Select Case TipoDatabase.Text
            Case "MS Access"
                If Not ControllaCorrettezzaArchivio() Then
                    MsgBox("Attenzione, l'archivio selezionato non è compatibile con il software ""BelneNix""!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ConnessioneDBOrigine.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + PercorsoDatabaseMSAccess.Text + ";Jet OLEDB:Database Password=" + g_PasswordArchivio
            Case "in Cloud"
                ' The in Cloud branch shows no message of its own when its check fails, and
                ' connects with the server's credentials and g_NomeDataBaseinCloud rather than
                ' with fields of the form.
                If Not ControllaCorrettezzaDatabaseInCloud() Then Exit Sub
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;Data Source=" + IPServerPrincipaleSQL + ";Initial Catalog=" + g_NomeDataBaseinCloud + ";User Id=" + UserServerSQL + ";Password=" + PasswordServerSQL + ";Connection Timeout=90;"
            Case "SQL Server"
                If Not ControllaCorrettezzaDatabaseSQLServerLocale() Then
                    MsgBox("Attenzione, il database SQL Server selezionato non è compatibile con il software ""BelneNix""!", MsgBoxStyle.Critical)
                    Exit Sub
                End If
                ConnessioneDBOrigine.ConnectionString = "provider=sqloledb;Data Source=" + IndirizzoSQLLocale.Text + "," + PortaSQLLocale.Text + ";Initial Catalog=" + NomeDatabaseSQLLocale.Text + ";User Id=" + UtenteSQLLocale.Text + ";Password=" + PasswordSQLLocale.Text + ";"
        End Select

        'Codici presenti più volte: l'importazione copia il primo articolo di ciascuno e scarta gli altri
        Me.Cursor = Cursors.WaitCursor
        ConnessioneDBOrigine.Open()
        ' Grouping by Codice and keeping counts above one lists each duplicated code once: a code
        ' held by three articles gives a single line ending in (3 volte).
        Comando.CommandText = "Select Codice, COUNT(*) as Volte FROM TabellaArticoli Where Indice > 0 GROUP BY Codice HAVING COUNT(*) > 1 ORDER BY Codice "
        Comando.Connection = ConnessioneDBOrigine
        Reader = Comando.ExecuteReader
        While Reader.Read
            ' Each entry starts with a line break, so the list begins on a new line under the
            ' message text.
            Elenco = Elenco + vbCrLf + Reader("Codice").ToString + " (" + Reader("Volte").ToString + " volte)"
        End While
        Reader.Close()
        ConnessioneDBOrigine.Close()
        Me.Cursor = Cursors.Default

        ' An empty list means the query returned no rows.
        If Elenco = "" Then
            MsgBox("Nessun codice articolo duplicato nell'archivio selezionato.", MsgBoxStyle.Information)
        Else
            MsgBox("Codici articolo duplicati nell'archivio selezionato (l'importazione copia solo il primo articolo di ciascun codice):" + Elenco, MsgBoxStyle.Exclamation)
        End If
    End Sub

End Class
