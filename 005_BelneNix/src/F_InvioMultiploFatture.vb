' Lists documents whose type has an e-invoice type, filtered by customer, period and sent state,
' and lets the user tick several of them and export or send them in one run. AggiornaGriglia
' rebuilds the grid from the database on each filter change and after each run, and keeps the
' document key in hidden column 0 for the run to read back. EseguiInvioEsportazione collects the
' ticked rows, then for each one fills the shared globals and opens the export form modally,
' disposing it afterwards. The destination folder and the only-to-send option are saved on closing
' and read back in Load.
Imports System.IO
Imports MySql.Data.MySqlClient

''' <summary>
''' Sends to SdI, or exports as XML, many invoices at once: each chosen document goes through
''' F_EsportazioneInvioXML in its automatic mode (g_InviaEsportaFattura = "Invia" / "Esporta"), which
''' writes the errors of each invoice into "Errori FE.txt".
''' </summary>
Public Class F_InvioMultiploFatture

    ''' <summary>
    ''' Saves the window size and the two user choices. Load reads the folder and the checkbox back
    ''' under the same keys.
    ''' </summary>
    Private Sub F_InvioMultiploFatture_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        ScriviVarString("F_InvioMultiploFatture_PercorsoFile", PercorsoFile.Text)
        ' Boolean.GetHashCode yields 1 for True and 0 for False, so the checkbox is stored as an
        ' integer flag.
        ScriviVarInteger("F_InvioMultiploFatture_SoloDaInviare", SoloDaInviare.Checked.GetHashCode)
    End Sub

    ''' <summary>
    ''' Window size comes from ResizeForm.ini in the shared folder. With "No" the stored size is
    ''' applied and the form is centred, and with "Si" it is maximised. If the file is missing or
    ''' holds any other value, the designer size is kept.
    ''' </summary>
    Private Sub F_InvioMultiploFatture_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centring example: a working area 1080 high and a form 600 high give Top = 540 -
                ' 300 = 240.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_InvioMultiploFatture_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Invio / Esportazione multipla fatture XML"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)

        ' The combos must be filled before the first grid load.
        CaricaComboRagioneSociale()

        ' The default period is the last 60 days, as in FE Inviate.
        Dal.Text = DateAdd(DateInterval.Day, -60, Now.Date)
        Al.Text = Now.Date

        PercorsoFile.Text = LeggiVarString("F_InvioMultiploFatture_PercorsoFile")
        ' On first use nothing is stored yet, so the desktop becomes the default destination.
        If PercorsoFile.Text = "" Then
            PercorsoFile.Text = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If

        ' Restores the checkbox before the first AggiornaGriglia, so the first list already
        ' honours it.
        SoloDaInviare.Checked = Converti10(LeggiVarInteger("F_InvioMultiploFatture_SoloDaInviare"))

        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Fills two parallel combos in the same order, sorted by name: the visible names and the
    ''' hidden Indice values. Position i in one list always matches position i in the other, and the
    ''' selection handler relies on this.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()
        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()

        ' The filter "Indice > 0" leaves out rows with a zero or negative key.
        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")
        For Each Riga As DataRow In Righe
            IndiceAnagrafica.Items.Add(Riga("Indice"))
            RagioneSociale.Items.Add(Riga("RagioneSociale"))
        Next
    End Sub

    Private Sub RagioneSociale_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        If RagioneSociale.SelectedIndex >= 0 Then
            ' Takes the Indice at the same position as the chosen name, then reloads the list for
            ' that customer.
            IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
            AggiornaGriglia()
        End If
    End Sub

    Private Sub RagioneSociale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RagioneSociale.KeyPress
        ' Backspace clears the customer, so the list shows every customer again.
        If Asc(e.KeyChar) = CInt(Keys.Back) Then
            RagioneSociale.Text = ""
            IndiceAnagrafica.Text = ""
            AggiornaGriglia()
        End If
        ' Enter is swallowed, so it does not reach the combo.
        e.Handled = Convert.ToInt32(e.KeyChar) = CInt(Keys.Enter)
    End Sub

    Private Sub Cerca_Click(sender As System.Object, e As System.EventArgs) Handles Cerca.Click
        ' A name typed without choosing it from the list filters nothing.
        If RagioneSociale.SelectedIndex < 0 Then IndiceAnagrafica.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Reloads after the mouse is released, when Checked already holds the new state.
    ''' </summary>
    Private Sub SoloDaInviare_MouseUp(sender As Object, e As MouseEventArgs) Handles SoloDaInviare.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub Dal_LostFocus(sender As Object, e As System.EventArgs) Handles Dal.LostFocus
        ' Normalises the typed text. Anything that is not a valid date becomes empty, and
        ' AggiornaGriglia treats an empty field as no lower bound.
        Dal.Text = ConvertiInData(Dal.Text)
        If Not IsDateCris(Dal.Text) Then Dal.Text = ""
    End Sub

    Private Sub Al_LostFocus(sender As Object, e As System.EventArgs) Handles Al.LostFocus
        ' The same as Dal: an invalid end date becomes empty and removes the upper bound.
        Al.Text = ConvertiInData(Al.Text)
        If Not IsDateCris(Al.Text) Then Al.Text = ""
    End Sub

    Private Sub Dal_DoubleClick(sender As Object, e As System.EventArgs) Handles Dal.DoubleClick
        ' The calendar dialog exchanges the date through g_DataSelezionata. An empty result keeps
        ' the current text, and any error in the exchange is ignored.
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Dal.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub Al_DoubleClick(sender As Object, e As System.EventArgs) Handles Al.DoubleClick
        ' The same exchange as for Dal, but for the end date.
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata
        On Error GoTo 0
    End Sub

    Private Sub SelezionaPercorso_Click(sender As System.Object, e As System.EventArgs) Handles SelezionaPercorso.Click
        FolderBrowserDialog1.ShowNewFolderButton = True
        ' The browser opens on the current destination if it still exists, otherwise on the
        ' desktop. If the dialog is cancelled, the path is left unchanged.
        If Directory.Exists(PercorsoFile.Text) Then
            FolderBrowserDialog1.SelectedPath = PercorsoFile.Text
        Else
            FolderBrowserDialog1.SelectedPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            PercorsoFile.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The documents whose type has an e-invoice type (TD01, TD04, TD24...), of the chosen customer and
    ''' period, oldest first. Column 0 holds the document's Indice, 1 the tick.
    ''' </summary>
    Public Sub AggiornaGriglia()

        ' The command is created first so that parameters can be added while the WHERE clause is
        ' being built.
        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        Me.Cursor = Cursors.WaitCursor

        ' The grid is hidden and stripped of rows and columns, then its six columns are recreated
        ' on every call. The cell indexes 0 to 5 used throughout the form depend on this insertion
        ' order.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 0
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0

        Dim ColIndice As New DataGridViewTextBoxColumn
        Dim ColSpunta As New DataGridViewCheckBoxColumn
        Dim ColDocumento As New DataGridViewTextBoxColumn
        Dim ColCliente As New DataGridViewTextBoxColumn
        Dim ColTotale As New DataGridViewTextBoxColumn
        Dim ColProgressivo As New DataGridViewTextBoxColumn

        ColIndice.HeaderText = "Indice"
        ColSpunta.HeaderText = ""
        ColSpunta.Width = 30
        ColDocumento.HeaderText = "Documento"
        ColDocumento.Width = 300
        ColCliente.HeaderText = "Cliente"
        ColCliente.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        ColTotale.HeaderText = "Totale"
        ColTotale.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColTotale.Width = 100
        ColProgressivo.HeaderText = "Inviato"
        ColProgressivo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColProgressivo.Width = 80

        Griglia.Columns.Insert(0, ColIndice)
        Griglia.Columns.Insert(1, ColSpunta)
        Griglia.Columns.Insert(2, ColDocumento)
        Griglia.Columns.Insert(3, ColCliente)
        Griglia.Columns.Insert(4, ColTotale)
        Griglia.Columns.Insert(5, ColProgressivo)
        Griglia.Columns(0).Visible = False

        ' The inner join with the document types keeps only documents whose type has a non-empty
        ' e-invoice type.
        g_Comando = "Select TabellaDocumenti.Indice, TabellaDocumenti.TipoDocumento, TabellaDocumenti.NumeroDocumento, TabellaDocumenti.SerieDocumento, " &
                    "TabellaDocumenti.DataDocumento, TabellaDocumenti.RagioneSociale, TabellaDocumenti.TotaleDocumento, TabellaDocumenti.ProgressivoInvioFEInviato " &
                    "FROM TabellaDocumenti INNER JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " &
                    "WHERE TabellaTipiDiDocumenti.TipoDocumentoFatturaElettronica <> '' "

        ' Val of an empty combo is 0, so no customer filter is added.
        If Val(IndiceAnagrafica.Text) <> 0 Then
            g_Comando = g_Comando & " and TabellaDocumenti.IndiceAnagrafica = @IndiceAnagrafica "
            Comando.Parameters.AddWithValue("@IndiceAnagrafica", Val(IndiceAnagrafica.Text))
        End If
        ' Both date bounds are inclusive, and each one is added only when its field holds a valid
        ' date.
        If IsDateCris(Dal.Text) Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento >= @Dal "
            Comando.Parameters.AddWithValue("@Dal", DateValue(Dal.Text))
        End If
        If IsDateCris(Al.Text) Then
            g_Comando = g_Comando & " and TabellaDocumenti.DataDocumento <= @Al "
            Comando.Parameters.AddWithValue("@Al", DateValue(Al.Text))
        End If
        ' A document counts as sent once its progressive has been stored as sent.
        If SoloDaInviare.Checked Then
            g_Comando = g_Comando & " and (TabellaDocumenti.ProgressivoInvioFEInviato is null or TabellaDocumenti.ProgressivoInvioFEInviato = '') "
        End If
        ' Documents with the same date are ordered by Indice, so the order is stable between
        ' reloads.
        g_Comando = g_Comando & " ORDER BY TabellaDocumenti.DataDocumento, TabellaDocumenti.Indice "

        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Lettore = Comando.ExecuteReader
        Do While Lettore.Read()
            Griglia.Rows.Add()
            With Griglia.Rows(Griglia.RowCount - 1)
                .Cells(0).Value = Lettore("Indice")
                .Cells(1).Value = False
                ' For example, type "Fattura", number 12 and series "A" give "Fattura n° 12A del"
                ' followed by the short date. The series is appended directly after the number.
                .Cells(2).Value = Lettore("TipoDocumento") & " n° " & Lettore("NumeroDocumento") & Lettore("SerieDocumento") & " del " & FormatDateTime(Lettore("DataDocumento"), DateFormat.ShortDate)
                .Cells(3).Value = Lettore("RagioneSociale")
                If IsDBNull(Lettore("TotaleDocumento")) = False Then
                    ' A null total leaves the cell empty. Otherwise the total is formatted with
                    ' g_DecimaliValuta decimals and a euro sign.
                    .Cells(4).Value = FormatNumber(Lettore("TotaleDocumento"), g_DecimaliValuta) & " €"
                End If
                If IsDBNull(Lettore("ProgressivoInvioFEInviato")) = False Then
                    ' Column 5 shows the sent progressive. Documents without one show a blank,
                    ' which marks them as not sent yet.
                    .Cells(5).Value = Lettore("ProgressivoInvioFEInviato")
                End If
            End With
        Loop
        Lettore.Close()
        Comando.Dispose()

        Griglia.Visible = True
        Griglia.ClearSelection()
        LabelNumeroDocumenti.Text = "Doc. visualizzati: " & Griglia.RowCount

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Griglia_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Griglia.CellContentClick
        ' The tick is toggled by hand on a content click in column 1. Header clicks have RowIndex
        ' -1 and are ignored.
        If e.ColumnIndex = 1 And e.RowIndex >= 0 Then
            Griglia.Rows(e.RowIndex).Cells(1).Value = Not CBool(Griglia.Rows(e.RowIndex).Cells(1).Value)
            Griglia.ClearSelection()
        End If
    End Sub

    Private Sub SelezionaTutte_Click(sender As System.Object, e As System.EventArgs) Handles SelezionaTutte.Click
        ' Ticks every row currently listed, which covers only the documents that pass the active
        ' filters.
        For Indice As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(Indice).Cells(1).Value = True
        Next
    End Sub

    Private Sub DeselezionaTutte_Click(sender As System.Object, e As System.EventArgs) Handles DeselezionaTutte.Click
        For Indice As Integer = 0 To Griglia.RowCount - 1
            Griglia.Rows(Indice).Cells(1).Value = False
        Next
    End Sub

    Private Sub Esporta_Click(sender As System.Object, e As System.EventArgs) Handles Esporta.Click
        ' Export needs an existing destination folder. Sending does not check the folder.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        If Directory.Exists(PercorsoFile.Text) = False Then
            MsgBox("Attenzione, percorso di destinazione inesistente!", vbExclamation)
            Exit Sub
        End If

        EseguiInvioEsportazione("Esporta")
    End Sub

    Private Sub Invia_Click(sender As System.Object, e As System.EventArgs) Handles Invia.Click
        ' Four checks run in order, and each one stops the send with its own message: licence
        ' type, stored credentials, maintenance of the web service, and whether the user is
        ' blocked.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", vbExclamation)
            Exit Sub
        End If

        If g_CodiceClientezalvoVo = "" Then
            MsgBox("Attenzione, non sono state inserite le credenziali delle fatturazione elettronica nelle configurazioni!", vbCritical)
            Exit Sub
        End If

        If g_WebServiceInManutenzione = True Then
            MsgBox(g_DicituraManutenzioneWebService, vbExclamation)
            Exit Sub
        End If

        If UtenteXPlainDaBloccare(g_CodiceClientezalvoVo) = True Then
            MsgBox("Utente non abilitato al servizio di invio delle fatture elettroniche!" & vbLf & vbCr & _
                   "Contattare X-Plain a info@assistenza.example", vbCritical)
            Exit Sub
        End If

        EseguiInvioEsportazione("Invia")
    End Sub

    ''' <summary>
    ''' Runs the export form once per ticked document in the given mode. The form reads the document
    ''' from g_IndiceFatturaDaEsportareInviare, does the job in its Load and closes; its FormClosing
    ''' clears the globals, so they are set again for each document.
    ''' </summary>
    Public Sub EseguiInvioEsportazione(ByVal ModalitaTMP As String)

        ' Holds grid row positions, not document keys. The grid is reloaded only after the loop,
        ' so these positions stay valid for the whole run.
        Dim DaElaborare As New List(Of Integer)
        Dim FileErrori As String = g_CartellaCondivisaFileTemporanei & "\" & "Errori FE.txt"

        For Indice As Integer = 0 To Griglia.RowCount - 1
            If CBool(Griglia.Rows(Indice).Cells(1).Value) = True Then DaElaborare.Add(Indice)
        Next

        If DaElaborare.Count = 0 Then
            MsgBox("Attenzione, nessun documento selezionato!", vbExclamation)
            Exit Sub
        End If

        ' Sending asks for confirmation with No as the default button. Export asks a plain
        ' question.
        If ModalitaTMP = "Invia" Then
            If MsgBox("Documenti selezionati: " & DaElaborare.Count & vbCrLf & vbCrLf & _
                      "Attenzione, operazione irreversibile!" & vbCrLf & vbCrLf & _
                      "Eseguire le seguenti operazioni?" & vbCrLf & _
                      "- Firma digitale" & vbCrLf & _
                      "- Invio allo Sdi" & vbCrLf & _
                      "- Conservazione", vbYesNo + vbDefaultButton2 + vbQuestion) = vbNo Then
                Exit Sub
            End If
        Else
            If MsgBox("Esportare in XML i " & DaElaborare.Count & " documenti selezionati?", vbYesNo + vbQuestion) = vbNo Then
                Exit Sub
            End If
        End If

        ' The file gathers the errors of this run only.
        If File.Exists(FileErrori) Then File.Delete(FileErrori)

        Me.Cursor = Cursors.WaitCursor
        ' Disabling the form stops the user from changing ticks or filters while documents are
        ' being processed.
        Me.Enabled = False
        ' One step per document: with 5 ticked rows, the bar goes from 0 to 5.
        ProgressBarMenu.Maximum = DaElaborare.Count
        ProgressBarMenu.Value = 0

        For Each Indice As Integer In DaElaborare
            ' The hidden column 0 supplies the document key that the export form reads.
            g_IndiceFatturaDaEsportareInviare = Val(Griglia.Rows(Indice).Cells(0).Value)
            ' The description combines the document text and the customer, taken as displayed.
            g_DescrizionwFatturaDaEsportareInviare = Griglia.Rows(Indice).Cells(2).FormattedValue & " - " & Griglia.Rows(Indice).Cells(3).FormattedValue
            g_InviaEsportaFattura = ModalitaTMP
            g_PercorsoDiEsportazioneFattura = PercorsoFile.Text

            ' ShowDialog blocks until the export form closes, so documents are processed one at a
            ' time in grid order.
            F_EsportazioneInvioXML.ShowDialog()
            ' A new instance for each document, as after a single send.
            F_EsportazioneInvioXML.Dispose()

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ' Lets the progress bar repaint between documents while the form is disabled.
            Application.DoEvents()
        Next

        ' After the batch, these shared globals are left empty, whatever the last document left in
        ' them.
        g_IndiceFatturaDaEsportareInviare = 0
        g_InviaEsportaFattura = ""
        g_DescrizionwFatturaDaEsportareInviare = ""

        If ModalitaTMP = "Invia" Then
            ' As after a single send: the local FE situation is brought up to date.
            If File.Exists(My.Application.Info.DirectoryPath & "\AggiornaSituazioneLocaleFE.exe") = True Then
                ' The local update starts only if the updater is not already running. The
                ' notification timer restarts only when automatic notifications are ticked on the
                ' startup form.
                If EseguibileInEsecuzione("AggiornaSituazioneLocaleFE.exe") = False Then
                    EseguiAggiornamentoFESuDBLocale()
                    If F_PrimoAvvio.NotificheFEAutomatiche.Checked = True Then
                        F_PrimoAvvio.TimerNotificheFE.Enabled = True
                        F_PrimoAvvio.TimerNotificheFE.Start()
                    End If
                End If
            End If
            ' Sets the flag on the startup form even when the updater is absent or busy.
            F_PrimoAvvio.AggiornaSituazioneDocumentiInActivated = True
        End If

        ' One log line covers the whole batch and records the count. For export it also records
        ' the destination folder.
        If g_DisabilitaLogOperazioni = False Then
            If ModalitaTMP = "Invia" Then
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Invio multiplo di " & DaElaborare.Count & " documenti XML allo Sdi", False)
            Else
                ScriviLog(g_Utente, My.Computer.Name, Date.Now, "Esportazione multipla di " & DaElaborare.Count & " documenti in XML (" & PercorsoFile.Text & ")", False)
            End If
        End If

        Me.Enabled = True
        Me.Cursor = Cursors.Default
        ' The timer resets the bar on its first tick, so the full bar stays visible briefly after
        ' the run.
        TimerProgressBarEsportazione.Start()

        ' A missing or blank error file counts as success. Otherwise the file is opened with the
        ' application the system associates with it.
        If File.Exists(FileErrori) AndAlso Trim(File.ReadAllText(FileErrori)) <> "" Then
            MsgBox("Operazione terminata, alcuni documenti non sono stati elaborati: gli errori sono riportati nel file che verrà aperto.", vbExclamation)
            Process.Start(FileErrori)
        Else
            MsgBox("Operazione Eseguita!", vbInformation)
        End If

        ' The reload shows the new sent state. With only-to-send ticked, documents sent in this
        ' run drop out of the list.
        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Fires once: it clears the bar and then stops itself.
    ''' </summary>
    Private Sub TimerProgressBarEsportazione_Tick(sender As System.Object, e As System.EventArgs) Handles TimerProgressBarEsportazione.Tick
        ProgressBarMenu.Value = 0
        TimerProgressBarEsportazione.Stop()
        TimerProgressBarEsportazione.Enabled = False
    End Sub

End Class
