' Manages the NSO order notifications, the search filters of the under-stock grid, help links and
' menu entries that open other forms. AggiornaNotificheOrdiniNSO first reloads
' GrigliaOrdiniNSOTemp from the MySQL table of known orders. It then reads the received orders for
' the customer code from the archive file and lists in NotificheNSO those whose Id is not in that
' grid. Every filter handler clears GrigliaSottoScorta and rebuilds it through
' InserisciArticoliSottoScorta unless g_PrimoAvvio is True. The MySQL code shares the open
' ConnessioneDB and the global g_Comando. OrdiniNSOAttivo asks a web service whether the NSO
' service is active for the configured VAT number.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports System.IO
Imports System.Threading
Imports System.Net

Partial Public Class F_PrimoAvvio
    Inherits Form

    ''' <summary>
    ''' Builds the notification list from received orders that GrigliaOrdiniNSOTemp does not know
    ''' yet, and puts the count of new orders in the first list item.
    ''' </summary>
    Public Sub AggiornaNotificheOrdiniNSO()

        ' Each runtime error from here on moves to the next statement. A failed open or query
        ' leaves NotificheNSO with whatever was added before it, and the method still reaches its
        ' end.
        On Error Resume Next

        Dim Connessione As New OleDbConnection
        Dim Comando As New OleDb.OleDbCommand
        Dim LetturaDati As OleDb.OleDbDataReader
        Dim i As Integer
        Dim Presenza As Boolean

        ' Without the archive file, the method returns before the grid reload and before the list
        ' is cleared, so the previous notifications stay on screen.
        If IO.File.Exists(g_PercorsoDBNSO) = False Then Exit Sub

        ' Must run before the loop, because each received Id is compared with column 1 of this
        ' grid, which the reload fills with the Id column of TabellaOrdiniNSO.
        AggiornaGrigliaOrdiniNSOTemp()

        NotificheNSO.Items.Clear()

        Dim Conteggio As Integer = 0

        ' A new connection starts closed, so this branch runs on each call.
        If Connessione.State = ConnectionState.Closed Then
            Connessione.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBNSO & ";Jet OLEDB:Database Password=PASSWORD_ARCHIVIO"
            Connessione.Open()
        End If

        ' Rows come newest first by DataOrdine, so the senders appear in that order below the
        ' header item.
        Dim StringaComando As String = "Select * From TabellaOrdiniRicevuti Where CodiceUtente2C = ? ORDER BY DataOrdine DESC "

        Comando.CommandText = StringaComando
        ' OleDb binds parameters by position, not by name, so this value fills the single "?" in
        ' the WHERE clause.
        Comando.Parameters.AddWithValue("?", g_CodiceClientezalvoVo)
        Comando.Connection = Connessione
        LetturaDati = Comando.ExecuteReader
        If LetturaDati.HasRows Then
            With LetturaDati
                Do While .Read()
                    Presenza = False
                    ' Linear search over every grid row for each received record. The comparison
                    ' takes the cell's formatted text and the reader's Id as objects and relies on
                    ' late-bound equality between them.
                    For i = 0 To GrigliaOrdiniNSOTemp.RowCount - 1
                        If GrigliaOrdiniNSOTemp.Rows(i).Cells(1).FormattedValue = LetturaDati.Item("Id") Then
                            Presenza = True
                            Exit For
                        End If
                    Next
                    If Presenza = False Then
                        ' Item 0 becomes a header, added only when the first new order is found,
                        ' so the list stays empty when no order is new.
                        If NotificheNSO.Items.Count = 0 Then NotificheNSO.Items.Add("Ordini NSO Ricevuti ...")
                        ' Only the sender is listed, not the order Id.
                        NotificheNSO.Items.Add(LetturaDati.Item("MittenteAcquirente"))
                        Conteggio = Conteggio + 1
                    End If
                Loop
            End With
        End If

        LetturaDati.Close()

        If NotificheNSO.Items.Count > 1 Then
            ' Example: three new orders give the header plus three senders, Count is 4, and the
            ' header becomes "3 Nuovi ordini NSO ricevuti ...". The text from Conteggio always
            ' matches Count minus one.
            NotificheNSO.Items(0) = Conteggio & " Nuovi ordini NSO ricevuti ..."
        End If

        If Connessione.State = ConnectionState.Open Then Connessione.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Rebuilds GrigliaOrdiniNSOTemp from TabellaOrdiniNSO with exactly three bound columns, in the
    ''' fixed order Indice, Id, Stato.
    ''' </summary>
    Public Sub AggiornaGrigliaOrdiniNSOTemp()

        ' The grid is unbound first, because DataGridView does not allow RowCount or ColumnCount
        ' to be set while a DataSource is bound.
        GrigliaOrdiniNSOTemp.DataSource = Nothing
        GrigliaOrdiniNSOTemp.RowCount = 1
        GrigliaOrdiniNSOTemp.CurrentCell = Nothing
        ' Removing every column makes the inserts below land at indexes 0, 1 and 2.
        ' AggiornaNotificheOrdiniNSO reads the Id from index 1.
        GrigliaOrdiniNSOTemp.ColumnCount = 0

        GrigliaOrdiniNSOTemp.Refresh()

        ' With generation off, only the three columns built here show, even though the query
        ' selects every field.
        GrigliaOrdiniNSOTemp.AutoGenerateColumns = False

        Dim SqlStringaComandi As String

        Dim NomeColonnaIndice As New DataGridViewTextBoxColumn()
        Dim NomeColonnaId As New DataGridViewTextBoxColumn()
        Dim NomeColonnaStato As New DataGridViewTextBoxColumn()

        SqlStringaComandi = "Select * From TabellaOrdiniNSO Where Indice > 0 "
        Try

            Dim Dataset As New DataSet()
            ' Uses the shared ConnessioneDB. Fill opens a closed connection itself and closes it
            ' again afterwards.
            Dim MyDataadapter As New MySqlDataAdapter(SqlStringaComandi, ConnessioneDB)
            MyDataadapter.Fill(Dataset, "TabellaOrdiniNSO")

            NomeColonnaIndice.DataPropertyName = "Indice"
            NomeColonnaIndice.HeaderText = "Indice"
            NomeColonnaIndice.Name = "Indice"

            NomeColonnaId.DataPropertyName = "Id"
            NomeColonnaId.HeaderText = "Id"
            NomeColonnaId.Name = "Id"

            NomeColonnaStato.DataPropertyName = "Stato"
            NomeColonnaStato.HeaderText = "Stato"
            NomeColonnaStato.Name = "Stato"

            GrigliaOrdiniNSOTemp.Columns.Insert(0, NomeColonnaIndice)
            GrigliaOrdiniNSOTemp.Columns.Insert(1, NomeColonnaId)
            GrigliaOrdiniNSOTemp.Columns.Insert(2, NomeColonnaStato)

            GrigliaOrdiniNSOTemp.DataSource = Dataset.Tables("TabellaOrdiniNSO").DefaultView

        Catch ex As Exception
            ' On failure the message is shown and the grid is left unbound, with no columns.
            MessageBox.Show(ex.Message)
        Finally
        End Try

    End Sub

    Private Sub AttivaServizioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AttivaServizioToolStripMenuItem.Click

        ' The service cannot be activated without a customer code, so an empty
        ' g_CodiceClientezalvoVo stops here with a message.
        If g_CodiceClientezalvoVo = "" Then
            MsgBox("Attenzione, per attivare il servizio di ricezione ordini NSO è necessario avere la licenza di BelneNix ed aver attivato il servizio di fatturazione elettronica.", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' ChromeInstallato returns an executable path or an empty string. With a path, the page
        ' opens in that program; otherwise Process.Start hands the address to the system's default
        ' handler. The address carries g_PartitaIvaInseritaInConfigurazioni.
        If ChromeInstallato() <> "" Then
            Process.Start(ChromeInstallato(), "https://www.gestionale.example/acquisto/index/piva/" & g_PartitaIvaInseritaInConfigurazioni & "/cod/nso")
        Else
            Process.Start("https://www.gestionale.example/acquisto/index/piva/" & g_PartitaIvaInseritaInConfigurazioni & "/cod/nso")
        End If

    End Sub

    ''' <summary>
    ''' POSTs the configured VAT number as JSON and returns True only when the lowercased reply
    ''' contains "status":true with no space. Example: {"STATUS":TRUE} gives True, {"status": true}
    ''' gives False.
    ''' </summary>
    Public Function OrdiniNSOAttivo() As Boolean

        On Error GoTo Errore

        ' This sets the protocol for the whole process, so every later request made through
        ' ServicePointManager also uses TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        Dim HttpWReq As Net.WebRequest = WebRequest.Create("https://www.gestionale.example/services/attivazionenso")
        ' The JSON body is built by string concatenation, with the VAT number inserted as it
        ' stands.
        Dim Data As String = "{""PartitaIva"": """ & g_PartitaIvaInseritaInConfigurazioni & """}"
        Dim DataEncoded As Array = System.Text.Encoding.UTF8.GetBytes(Data)

        HttpWReq.ContentType = "application/json"
        HttpWReq.Method = "POST"
        ' The length is the UTF-8 byte count, not the character count, so it matches what is
        ' written to the stream.
        HttpWReq.ContentLength = DataEncoded.Length

        Dim PostStream As IO.Stream = HttpWReq.GetRequestStream()
        PostStream.Write(DataEncoded, 0, DataEncoded.Length)
        PostStream.Close()

        Dim HttpWResp As System.Net.WebResponse = HttpWReq.GetResponse()
        Dim WebStream As IO.Stream = HttpWResp.GetResponseStream()
        Dim Reader As IO.StreamReader
        Dim WebData As String

        ' Disposing the response stream here happens before the response itself is closed below.
        Using WebStream
            Reader = New IO.StreamReader(WebStream)
            Dim ResponseData As String = Reader.ReadToEnd()
            WebData = ResponseData.ToString()
        End Using

        HttpWResp.Close()

        If LCase(WebData).Contains("""status"":true") Then
            OrdiniNSOAttivo = True
        Else
            OrdiniNSOAttivo = False
        End If

        On Error GoTo 0

        Exit Function

' Any error, including the WebException that GetResponse raises for a non-success HTTP status,
' shows its description and returns False. The caller therefore sees a failure the same way as an
' inactive service.
Errore:

        MsgBox(Err.Description, MsgBoxStyle.Critical)
        OrdiniNSOAttivo = False

    End Function

    ''' <summary>
    ''' The program's manual, on the site where the electronic-invoicing manual is (next entry).
    ''' </summary>
    Private Sub Manuale_Click(sender As Object, e As EventArgs) Handles Manuale.Click

        ' Errors are ignored, so a failure to start the browser does nothing.
        On Error Resume Next

        If ChromeInstallato() <> "" Then
            Process.Start(ChromeInstallato(), "https://www.gestionale.example/manuale/")
        Else
            Process.Start("https://www.gestionale.example/manuale/")
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' As in F_RegistroIva: once an export is over, the progress bar goes back to zero, once.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As Object, e As EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

    Private Sub ManualeFatturazioneElettronicaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualeFatturazioneElettronicaToolStripMenuItem.Click

        On Error Resume Next

        If ChromeInstallato() <> "" Then
            ' Same browser choice as the other help links, with the electronic-invoicing page.
            Process.Start(ChromeInstallato(), "https://www.gestionale.example/manuale/FE/")
        Else
            Process.Start("https://www.gestionale.example/manuale/FE/")
        End If

        On Error GoTo 0

    End Sub

    Private Sub StatisticheTelririoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StatisticheTelririoToolStripMenuItem.Click
        F_TelririoStatistiche.Show()
    End Sub

    '///////////////////////////////////////////////
    '///////////////////////////////////////////////

    Private Sub LabelCampo1_Click(sender As Object, e As EventArgs) Handles LabelCampo1.Click
        ' LabelCampo1 acts as a placeholder laid over Campo1. Clicking it hides it and gives the
        ' field focus, and GotFocus then hides it again.
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    Private Sub Campo1_GotFocus(sender As Object, e As EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        ' Selecting the existing text makes the next selection or clear replace it whole.
        If Campo1.Text <> "" Then Campo1.SelectAll()
    End Sub

    Private Sub Campo1_LostFocus(sender As Object, e As EventArgs) Handles Campo1.LostFocus
        ' The placeholder comes back on leaving only when the field is empty.
        If Campo1.Text = "" Then LabelCampo1.Visible = True Else LabelCampo1.Visible = False
    End Sub

    Private Sub Campo1_TextChanged(sender As Object, e As EventArgs) Handles Campo1.TextChanged
        ' TextChanged also fires when code sets the text, as CaricaCampo1 and the KeyDown clear
        ' do. The Focused test keeps the placeholder hidden while the user is inside the field.
        ' Both operands of And are evaluated.
        If Campo1.Text = "" And Not Campo1.Focused Then LabelCampo1.Visible = True Else LabelCampo1.Visible = False
    End Sub

    '///////////////////////////////////////////////
    '///////////////////////////////////////////////

    Private Sub LabelCampo2_Click(sender As Object, e As EventArgs) Handles LabelCampo2.Click
        ' Same placeholder pattern as Campo1, repeated for Campo2, Campo3, Campo4, Codice and
        ' Descrizione.
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(sender As Object, e As EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Campo2.Text <> "" Then Campo2.SelectAll()
    End Sub

    Private Sub Campo2_LostFocus(sender As Object, e As EventArgs) Handles Campo2.LostFocus
        If Campo2.Text = "" Then LabelCampo2.Visible = True Else LabelCampo2.Visible = False
    End Sub

    Private Sub Campo2_TextChanged(sender As Object, e As EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Not Campo2.Focused Then LabelCampo2.Visible = True Else LabelCampo2.Visible = False
    End Sub


    '///////////////////////////////////////////////
    '///////////////////////////////////////////////

    Private Sub LabelCampo3_Click(sender As Object, e As EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(sender As Object, e As EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Campo3.Text <> "" Then Campo3.SelectAll()
    End Sub

    Private Sub Campo3_LostFocus(sender As Object, e As EventArgs) Handles Campo3.LostFocus
        If Campo3.Text = "" Then LabelCampo3.Visible = True Else LabelCampo3.Visible = False
    End Sub

    Private Sub Campo3_TextChanged(sender As Object, e As EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Not Campo3.Focused Then LabelCampo3.Visible = True Else LabelCampo3.Visible = False
    End Sub

    '///////////////////////////////////////////////
    '///////////////////////////////////////////////

    Private Sub LabelCampo4_Click(sender As Object, e As EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(sender As Object, e As EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Campo4.Text <> "" Then Campo4.SelectAll()
    End Sub

    Private Sub Campo4_LostFocus(sender As Object, e As EventArgs) Handles Campo4.LostFocus
        If Campo4.Text = "" Then LabelCampo4.Visible = True Else LabelCampo4.Visible = False
    End Sub

    Private Sub Campo4_TextChanged(sender As Object, e As EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Not Campo4.Focused Then LabelCampo4.Visible = True Else LabelCampo4.Visible = False
    End Sub

    '///////////////////////////////////////////////
    '///////////////////////////////////////////////

    Private Sub LabelCodice_Click(sender As Object, e As EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        Codice.Focus()
    End Sub

    Private Sub Codice_GotFocus(sender As Object, e As EventArgs) Handles Codice.GotFocus
        LabelCodice.Visible = False
        If Codice.Text <> "" Then Codice.SelectAll()
    End Sub

    Private Sub Codice_LostFocus(sender As Object, e As EventArgs) Handles Codice.LostFocus
        If Codice.Text = "" Then LabelCodice.Visible = True Else LabelCodice.Visible = False
    End Sub

    Private Sub Codice_TextChanged(sender As Object, e As EventArgs) Handles Codice.TextChanged
        If Codice.Text = "" And Not Codice.Focused Then LabelCodice.Visible = True Else LabelCodice.Visible = False
    End Sub

    '///////////////////////////////////////////////
    '///////////////////////////////////////////////

    Private Sub LabelDescrizione_Click(sender As Object, e As EventArgs) Handles LabelDescrizione.Click
        LabelDescrizione.Visible = False
        Descrizione.Focus()
    End Sub

    Private Sub Descrizione_GotFocus(sender As Object, e As EventArgs) Handles Descrizione.GotFocus
        LabelDescrizione.Visible = False
        If Descrizione.Text <> "" Then Descrizione.SelectAll()
    End Sub

    Private Sub Descrizione_LostFocus(sender As Object, e As EventArgs) Handles Descrizione.LostFocus
        If Descrizione.Text = "" Then LabelDescrizione.Visible = True Else LabelDescrizione.Visible = False
    End Sub

    Private Sub Descrizione_TextChanged(sender As Object, e As EventArgs) Handles Descrizione.TextChanged
        If Descrizione.Text = "" And Not Descrizione.Focused Then LabelDescrizione.Visible = True Else LabelDescrizione.Visible = False
    End Sub

    '///////////////////////////////////////////////
    '///////////////////////////////////////////////

    Private Sub Campo1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo1.KeyPress
        ' Every typed character is discarded, so Campo1 to Campo4 take values only from their
        ' lists; Backspace and Delete are handled in KeyDown instead.
        e.Handled = True
    End Sub

    Private Sub Campo2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo2.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo3.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo4.KeyPress
        e.Handled = True
    End Sub

    Private Sub CercaIniziali_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaIniziali.MouseUp
        ' Each of the three search-mode handlers writes the Checked state of all three controls,
        ' converted by ConvertiTrueFalse, under its own key. The stored set then reflects the
        ' whole group whichever control was clicked.
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaEsatta", ConvertiTrueFalse(CercaEsatta.Checked))
        ' Rows are cleared first so the refill does not add to the old rows. When g_PrimoAvvio is
        ' True the grid stays empty.
        GrigliaSottoScorta.RowCount = 0
        If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
    End Sub

    Private Sub CercaInQualunqueParte_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaEsatta", ConvertiTrueFalse(CercaEsatta.Checked))
        GrigliaSottoScorta.RowCount = 0
        If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
    End Sub

    Private Sub CercaEsatta_MouseUp(sender As Object, e As MouseEventArgs) Handles CercaEsatta.MouseUp
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaEsatta", ConvertiTrueFalse(CercaEsatta.Checked))
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaInQualunqueParte", ConvertiTrueFalse(CercaInQualunqueParte.Checked))
        ScriviVarInteger("F_PrimoAvvioSottoScorta_CercaIniziali", ConvertiTrueFalse(CercaIniziali.Checked))
        GrigliaSottoScorta.RowCount = 0
        If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
    End Sub

    ''' <summary>
    ''' Refills the Campo1 list with the distinct non-empty Campo1 values of TabellaArticoli in
    ''' ascending order. GROUP BY removes the duplicates.
    ''' </summary>
    Public Sub CaricaCampo1()

        On Error Resume Next

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim LetturaDati As MySqlDataReader

        ' The current text is saved and put back after Items.Clear, so the filter the user chose
        ' survives the reload. Setting Text also fires TextChanged, which updates the placeholder.
        Dim Valore As String = Campo1.Text
        Campo1.Text = ""
        Campo1.Items.Clear()
        Campo1.Text = Valore

        ' g_Comando is global and is overwritten here, so other code that reads it afterwards sees
        ' this query.
        g_Comando = "Select Campo1 FROM TabellaArticoli WHERE Campo1 <> '' group by Campo1 order by Campo1 "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        ' ConnessioneDB must already be open. An error makes the following statements run against
        ' a reader that does not exist, and the list stays empty.
        LetturaDati = Comando.ExecuteReader
        If LetturaDati.HasRows Then
            With LetturaDati
                Do While .Read()
                    Campo1.Items.Add(LetturaDati("Campo1"))
                Loop
            End With
        End If

        ' The reader must be closed before another command runs on the same MySQL connection,
        ' which allows only one open reader at a time.
        LetturaDati.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same as CaricaCampo1 for the Campo2 column.
    ''' </summary>
    Public Sub CaricaCampo2()

        On Error Resume Next

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim LetturaDati As MySqlDataReader

        Dim Valore As String = Campo2.Text
        Campo2.Text = ""
        Campo2.Items.Clear()
        Campo2.Text = Valore

        g_Comando = "Select Campo2 FROM TabellaArticoli WHERE Campo2 <> '' group by Campo2 order by Campo2 "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        LetturaDati = Comando.ExecuteReader
        If LetturaDati.HasRows Then
            With LetturaDati
                Do While .Read()
                    Campo2.Items.Add(LetturaDati("Campo2"))
                Loop
            End With
        End If

        LetturaDati.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same as CaricaCampo1 for the Campo3 column.
    ''' </summary>
    Public Sub CaricaCampo3()

        On Error Resume Next

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim LetturaDati As MySqlDataReader

        Dim Valore As String = Campo3.Text
        Campo3.Text = ""
        Campo3.Items.Clear()
        Campo3.Text = Valore

        g_Comando = "Select Campo3 FROM TabellaArticoli WHERE Campo3 <> '' group by Campo3 order by Campo3 "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        LetturaDati = Comando.ExecuteReader
        If LetturaDati.HasRows Then
            With LetturaDati
                Do While .Read()
                    Campo3.Items.Add(LetturaDati("Campo3"))
                Loop
            End With
        End If

        LetturaDati.Close()

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Same as CaricaCampo1 for the Campo4 column.
    ''' </summary>
    Public Sub CaricaCampo4()

        On Error Resume Next

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim LetturaDati As MySqlDataReader

        Dim Valore As String = Campo4.Text
        Campo4.Text = ""
        Campo4.Items.Clear()
        Campo4.Text = Valore

        g_Comando = "Select Campo4 FROM TabellaArticoli WHERE Campo4 <> '' group by Campo4 order by Campo4 "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        LetturaDati = Comando.ExecuteReader
        If LetturaDati.HasRows Then
            With LetturaDati
                Do While .Read()
                    Campo4.Items.Add(LetturaDati("Campo4"))
                Loop
            End With
        End If

        LetturaDati.Close()

        On Error GoTo 0

    End Sub

    Private Sub Campo1_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo1.KeyDown
        ' Backspace or Delete clears the whole filter and rebuilds the grid. Every other key is
        ' marked handled, so together with KeyPress, clearing is the only edit the keyboard can
        ' make.
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo1.Text = ""
            GrigliaSottoScorta.RowCount = 0
            If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo2_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo2.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo2.Text = ""
            GrigliaSottoScorta.RowCount = 0
            If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo3_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo3.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo3.Text = ""
            GrigliaSottoScorta.RowCount = 0
            If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo4_KeyDown(sender As Object, e As KeyEventArgs) Handles Campo4.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo4.Text = ""
            GrigliaSottoScorta.RowCount = 0
            If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Picking a list entry rebuilds the grid with the new filter value.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo1.SelectedIndexChanged
        GrigliaSottoScorta.RowCount = 0
        If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
    End Sub

    Private Sub Campo2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo2.SelectedIndexChanged
        GrigliaSottoScorta.RowCount = 0
        If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo3.SelectedIndexChanged
        GrigliaSottoScorta.RowCount = 0
        If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
    End Sub

    Private Sub Campo4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Campo4.SelectedIndexChanged
        GrigliaSottoScorta.RowCount = 0
        If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
    End Sub

    ''' <summary>
    ''' KeyUp runs after the text has changed, so the rebuild sees the new text. Tab is excluded so
    ''' that moving between fields does not trigger a rebuild; arrow keys still do.
    ''' </summary>
    Private Sub Codice_KeyUp(sender As Object, e As KeyEventArgs) Handles Codice.KeyUp
        If e.KeyCode <> Keys.Tab Then
            GrigliaSottoScorta.RowCount = 0
            If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
        End If
    End Sub

    Private Sub Descrizione_KeyUp(sender As Object, e As KeyEventArgs) Handles Descrizione.KeyUp
        If e.KeyCode <> Keys.Tab Then
            GrigliaSottoScorta.RowCount = 0
            If g_PrimoAvvio = False Then InserisciArticoliSottoScorta()
        End If
    End Sub

    Private Sub CreazioneMultiplaDocumenti_Click(sender As Object, e As EventArgs) Handles CreazioneMultiplaDocumenti.Click

        On Error Resume Next

        ' An open F_Documenti is closed before the batch form is shown.
        If F_Documenti.Visible Then F_Documenti.Close()
        F_CreazioneMultiplaDocumenti.Show()
        F_CreazioneMultiplaDocumenti.WindowState = FormWindowState.Normal
        F_CreazioneMultiplaDocumenti.RagioneSociale.Focus()

        On Error GoTo 0


    End Sub

    Private Sub InvioMultiploFattureXML_Click(sender As Object, e As EventArgs) Handles InvioMultiploFattureXML.Click

        On Error Resume Next

        If F_Documenti.Visible Then F_Documenti.Close()

        ' F_Documenti has already been closed even when the service is blocked and the batch form
        ' never opens.
        If g_BloccoFE = True Then
            MsgBox("Attenzione servizio di fatturazione elettronica non attivo!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        F_InvioMultiploFatture.Show()
        F_InvioMultiploFatture.WindowState = FormWindowState.Normal
        F_InvioMultiploFatture.RagioneSociale.Focus()

        On Error GoTo 0

    End Sub

    Private Sub DuplicazioneDocumentiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DuplicazioneDocumentiToolStripMenuItem.Click
        F_VaiSistemiDuplicazioneDocumenti.Show()
    End Sub

    Private Sub LucidatriceLPL80108ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LucidatriceLPL80108ToolStripMenuItem.Click
        ' The wait cursor covers only the call to Show. The same pattern is used for the other
        ' forms below.
        Cursor = Cursors.WaitCursor
        F_LorvoTiaLPL80107.Show()
        F_LorvoTiaLPL80107.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
    End Sub

    Private Sub LucidatriceLPL80108StoricoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LucidatriceLPL80108StoricoToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        F_LorvoTiaLPL80107_Storico.Show()
        F_LorvoTiaLPL80107_Storico.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
    End Sub

    Private Sub RiallineamentoGiacenzeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RiallineamentoGiacenzeToolStripMenuItem.Click
        Cursor = Cursors.WaitCursor
        F_RiallineamentoGiacenze.Show()
        F_RiallineamentoGiacenze.WindowState = FormWindowState.Normal
        Cursor = Cursors.Default
    End Sub

    Private Sub TimerConnessioneDBCloudAttiva_Tick(sender As Object, e As EventArgs) Handles TimerConnessioneDBCloudAttiva.Tick
        ' Mono gives its focus to this minimised window, which X never activates: the window in use (the first document
        ' window after login) stayed active without it, a click on a line cell opened none and keys were lost. Under Mono
        ' the focus goes back to the control that had it.
        Dim XplatUI As Type = GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI")
        ' Outside Mono the Mono.Runtime type is absent, Fuoco is IntPtr.Zero and the restore below
        ' is skipped. Under Mono, the private static XplatUI.GetFocus is called by reflection,
        ' before Show moves the focus.
        Dim Fuoco As Object = If(Type.GetType("Mono.Runtime") Is Nothing, IntPtr.Zero, XplatUI.GetMethod("GetFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
        F_SvegliaConnessione.Show()
        If Not IntPtr.Zero.Equals(Fuoco) Then XplatUI.GetMethod("SetFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, New Object() {Fuoco})
        ' Stopping and disabling makes the tick run once until the timer is started again.
        TimerConnessioneDBCloudAttiva.Stop()
        TimerConnessioneDBCloudAttiva.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes the current date and time into DataCreazioneDatabase of every TabellaConfigurazioni
    ''' row with Indice above zero. With no error handling, any failure on ConnessioneDB throws to
    ''' the caller.
    ''' </summary>
    Public Sub ScritturaDiTESTSuDatabase()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand

        g_Comando = "UPDATE TabellaConfigurazioni SET DataCreazioneDatabase = @DataCreazioneDatabase WHERE Indice > 0 "

        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@DataCreazioneDatabase", ConvertiInDataEdOraPerDBMySQL(Date.Now))
        Comando.Connection = ConnessioneDB
        Comando.ExecuteNonQuery()
        Comando.Dispose()

    End Sub

    Private Sub EvasioneArticoli_Click(sender As Object, e As EventArgs) Handles EvasioneArticoli.Click

        On Error Resume Next

        Cursor = Cursors.WaitCursor
        F_GestioneEvasi.Show()
        F_GestioneEvasi.WindowState = FormWindowState.Normal
        ' The cursor is restored before focus moves to MeseCorrente, and errors from either step
        ' are ignored.
        Cursor = Cursors.Default
        F_GestioneEvasi.MeseCorrente.Focus()

        On Error GoTo 0

    End Sub

    Private Sub MovimentiMagazzino_Click(sender As Object, e As EventArgs) Handles MovimentiMagazzino.Click

        On Error Resume Next

        ' Shows the default instance. Restoring the window state brings back a minimised form
        ' before focus goes to CodiceArticolo.
        F_MovimentiMagazzino.Show()
        F_MovimentiMagazzino.WindowState = FormWindowState.Normal
        F_MovimentiMagazzino.CodiceArticolo.Focus()

        On Error GoTo 0

    End Sub

    Private Sub SpostamentoArticoli_Click(sender As Object, e As EventArgs) Handles SpostamentoArticoli.Click

        On Error Resume Next

        F_SpostamentoArticoli.Show()
        F_SpostamentoArticoli.WindowState = FormWindowState.Normal

        On Error GoTo 0

    End Sub
End Class
