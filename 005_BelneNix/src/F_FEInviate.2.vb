' Shows a grid of sent electronic invoices with their outcomes, filtered by outcome checkboxes and
' by send or invoice date. On load the form restores its filter checkboxes from stored integers,
' chooses the test or production hub URL and checks the customer code and password with the hub;
' only if the hub answers "0" does it open ConnessioneDBFE and fill the grid. AggiornaGriglia is
' the refresh path: DimensionaGriglia rebuilds the columns, then AggiornaGrigliaTemp and
' CompilaGriglia fill the data. ConnessioneDBFE stays open for the life of the form and is closed
' in FormClosing, where the filter checkboxes and form size are saved back.
Imports System.Drawing.Printing
Imports System.IO
Imports Ionic.Zip
Imports System.Text

Partial Public Class F_FEInviate
    Inherits System.Windows.Forms.Form

    Private Sub F_FEInviate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Salvo la dimensione delle form sul DB per il successivo utilizzo 
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        '----------------------------'
        ScriviVarInteger("F_FEInviate_InAttesaDiEsito", InAttesaDiEsito.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_Accettata", Accettata.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_Consegnata", Consegnata.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_Scartata", Scartata.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_MancataConsegna", MancataConsegna.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_DecorrenzaTermini", DecorrenzaTermini.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_TuttiEsiti", TuttiEsiti.Checked.GetHashCode)
        ' The two date-basis options are saved through ConvertiTrueFalse rather than GetHashCode,
        ' but Load reads them back through Converti10 like the others.
        ScriviVarInteger("F_FEInviate_DataFattura", ConvertiTrueFalse(DataFattura.Checked))
        ScriviVarInteger("F_FEInviate_DataInvio", ConvertiTrueFalse(DataInvio.Checked))
        ScriviVarInteger("F_FEInviate_EsportaFatturaFirmata", EsportaFatturaFirmata.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_EsportaFileEsito", EsportaFileEsito.Checked.GetHashCode)
        ScriviVarInteger("F_FEInviate_VersioneOriginale", VersioneOriginale.Checked.GetHashCode)
        ' Load opens this connection only after the hub check and the database file check pass;
        ' when Load closed the form earlier, this closes a connection that was never opened.
        ConnessioneDBFE.Close()
    End Sub

    Private Sub F_FEInviate_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Cerco nel file Ini le dimensioni e la posizione del Form 
        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            ' The ini value "No" restores the saved size and centres the form, "Si" maximizes it,
            ' and any other value or a missing file leaves the designer size and position
            ' untouched.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centres the form in the working area: a 1920x1040 area and a
                ' 1280x800 form give Left = 960 - 640 = 320 and Top = 520 - 400 = 120.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
        '-----------------------------------------'
    End Sub

    Private Sub F_FEInviate_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The buttons keep the offset they have at a width of 1280, so they follow the right edge:
        ' at width 1400 the first one sits at x = 1400 - 1280 + 1042 = 1162. When the grid's
        ' vertical scroll bar is showing, both move 17 pixels left to stay clear of it.
        If Griglia.Controls.OfType(Of VScrollBar)().First().Visible = True Then
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 1025, 10)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 1045, 10)
        Else
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 1042, 10)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 1062, 10)
        End If
    End Sub

    Private Sub F_FEInviate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    FE Inviate"
        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        GrigliaTemp.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTemp.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        '--------------------------'
        Dim Pippo As String
        ' The Dal field starts 60 days before today.
        Dal.Text = DateAdd(DateInterval.Day, -60, Now.Date)
        DataInvio.Checked = Converti10(LeggiVarInteger("F_FEInviate_DataInvio"))
        DataFattura.Checked = Converti10(LeggiVarInteger("F_FEInviate_DataFattura"))
        ' At least one date basis must be selected, so sending date is the default when neither
        ' was saved as checked.
        If DataInvio.Checked = False And DataFattura.Checked = False Then
            DataInvio.Checked = True
        End If
        '---------------------------'

        EsportaFatturaFirmata.Checked = Converti10(LeggiVarInteger("F_FEInviate_EsportaFatturaFirmata"))
        EsportaFileEsito.Checked = Converti10(LeggiVarInteger("F_FEInviate_EsportaFileEsito"))
        VersioneOriginale.Checked = Converti10(LeggiVarInteger("F_FEInviate_VersioneOriginale"))

        '--------------------'
        Anno.Items.Add("")
        ' After a blank entry, the list runs from next year down to ten years back: with current
        ' year Y, I = -1 adds Y+1 and I = 10 adds Y-10, twelve years in all.
        For I As Integer = -1 To 10 Step 1
            Anno.Items.Add(DateAndTime.Year(Now) - I)
        Next

        ' The test hub URL is used only when the program runs from that exact development folder
        ' (compared case-insensitively) and the production flag is off; every other start uses the
        ' production URL.
        If LCase(Application.StartupPath) = LCase("F:\SVILUPPO\BelneNix\Progetto\bin\Debug") And g_UtilizzaWebService2CSolProduzione = False Then
            'Imposto il WebService di TEST di zalvoVo con il certificato HTTPS per la comunicazione 
            LanvaNix_Hub1.Url = My.Settings.UrlHubFETest
            '----------------------------------------------------------------------------------------'
        Else
            'Imposto il WebService di produzione di zalvoVo con il certificato HTTPS per la comunicazione 
            LanvaNix_Hub1.Url = My.Settings.UrlHubFE
            '------------------------------------------------------------------------------------------'
        End If

        'Mi autentifico e mi segno il codice del cliente per il successivo utilizzo 
        Pippo = LanvaNix_Hub1.CheckClienteFatturaPA(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo))
        ' Any reply other than "0" is taken as an error text: the stored customer code and
        ' password are cleared, the reply is shown and the form closes, so nothing after this
        ' branch runs.
        If Pippo <> "0" Then
            g_CodiceClientezalvoVo = ""
            g_PasswordCifratazalvoVo = ""
            MsgBox(Pippo, MsgBoxStyle.Critical)
            Me.Close()
        Else
            'Ritorno dalla funzione 
            Autentificazione.CustomerCode = g_CodiceClientezalvoVo
            Autentificazione.Password = System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo)
            '--------------------'
            If Not File.Exists(g_PercorsoDBFE) = True Then
                MsgBox("Errore imprevisto! Si consiglia di chiudere BelneNix ed eseguire un'ottimizzazione del database.", MsgBoxStyle.Exclamation)
                Me.Close()
                Exit Sub
            End If
            ' The connection is opened only when closed, so a connection already open is reused as
            ' is.
            If ConnessioneDBFE.State = ConnectionState.Closed Then
                ConnessioneDBFE.ConnectionString = _
                                   "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFE & ";Jet OLEDB:Database Password=" & "ARCHIVE_PASSWORD_PLACEHOLDER" & ""
                ConnessioneDBFE.Open()
            End If
            '----------------------'
            InAttesaDiEsito.Checked = Converti10(LeggiVarInteger("F_FEInviate_InAttesaDiEsito"))
            Accettata.Checked = Converti10(LeggiVarInteger("F_FEInviate_Accettata"))
            Consegnata.Checked = Converti10(LeggiVarInteger("F_FEInviate_Consegnata"))
            Scartata.Checked = Converti10(LeggiVarInteger("F_FEInviate_Scartata"))
            MancataConsegna.Checked = Converti10(LeggiVarInteger("F_FEInviate_MancataConsegna"))
            DecorrenzaTermini.Checked = Converti10(LeggiVarInteger("F_FEInviate_DecorrenzaTermini"))
            TuttiEsiti.Checked = Converti10(LeggiVarInteger("F_FEInviate_TuttiEsiti"))
            ' With no outcome filter saved, "all outcomes" becomes the default so the grid is not
            ' empty by default.
            If TuttiEsiti.Checked = False And _
                InAttesaDiEsito.Checked = False And _
                Accettata.Checked = False And _
                Consegnata.Checked = False And _
                Scartata.Checked = False And _
                MancataConsegna.Checked = False And _
                DecorrenzaTermini.Checked = False Then
                TuttiEsiti.Checked = True
            End If
            ' "All outcomes" excludes the single outcome filters, so when it is on they are all
            ' cleared.
            If TuttiEsiti.Checked = True Then
                InAttesaDiEsito.Checked = False
                Accettata.Checked = False
                Consegnata.Checked = False
                Scartata.Checked = False
                MancataConsegna.Checked = False
                DecorrenzaTermini.Checked = False
            End If
            AggiornaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which saves the filters and closes the connection.
    ''' </summary>
    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub Aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Runs the same full refresh as Load: columns are rebuilt, not just the rows.
        AggiornaGriglia()
    End Sub

    Public Sub AggiornaGriglia()
        'Grafica e funzionalita--------------------' 
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        DimensionaGriglia()
        AggiornaGrigliaTemp()
        ' DimensionaGriglia leaves one empty row in the grid, and this clears it before
        ' CompilaGriglia adds rows.
        Griglia.RowCount = 0
        CompilaGriglia()
        Griglia.ClearSelection()
        'Se la scroll bar e visibile allora...
        If Griglia.Controls.OfType(Of VScrollBar)().First().Visible = True Then
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 1025, 10)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 1045, 10)
        Else
            SelezionaTutte.Location = New Point(Me.Width - 1280 + 1042, 10)
            DeselezionaTutte.Location = New Point(Me.Width - 1280 + 1062, 10)
        End If
        '------------------------------------------------
        LabelNumeroDocumenti.Text = "Doc. visualizzati: " & GrigliaTemp.RowCount
        '---------------------------------'
        Me.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub DimensionaGriglia()
        ' The grid stays hidden while its data source and columns are reset, and ColumnCount = 0
        ' removes every old column so each refresh starts from the same layout.
        Griglia.Visible = False
        Griglia.DataSource = Nothing
        Griglia.RowCount = 1
        Griglia.CurrentCell = Nothing
        Griglia.ColumnCount = 0
        Griglia.Refresh()

        'Dimensiono la griglia e creo le colonne------------------------------
        Dim Col5 As New DataGridViewTextBoxColumn
        Dim Col8 As New DataGridViewTextBoxColumn
        Dim Col5_6 As New DataGridViewTextBoxColumn
        Dim Col6_6 As New DataGridViewTextBoxColumn
        Dim Col20 As New DataGridViewTextBoxColumn
        Dim Col18 As New DataGridViewTextBoxColumn
        Dim Col19 As New DataGridViewTextBoxColumn
        Dim Col15C As New DataGridViewTextBoxColumn
        Dim Col3A As New DataGridViewTextBoxColumn
        Dim Col4 As New DataGridViewTextBoxColumn
        Dim Col5a As New DataGridViewTextBoxColumn
        Dim Col10 As New DataGridViewTextBoxColumn
        Dim Col7 As New DataGridViewButtonColumn
        Dim Col8_6 As New DataGridViewImageColumn
        Dim ColA As New DataGridViewCheckBoxColumn
        Dim Col5_5 As New DataGridViewTextBoxColumn
        Dim Col9 As New DataGridViewTextBoxColumn
        Dim Col12 As New DataGridViewTextBoxColumn
        Dim ColA_5 As New DataGridViewTextBoxColumn

        Col5.HeaderText = "Id"
        Col5.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Col5.Width = 90
        Col5_6.HeaderText = "IdSdi"
        Col5_6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Col5_6.Width = 90
        'Colonna della { Data_iData }
        Col5a.HeaderText = "Ricezione"
        Col5a.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Col5a.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Col5a.Width = 105
        Col6_6.HeaderText = ""
        Col6_6.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Col6_6.Width = 50
        Col15C.HeaderText = " "
        Col15C.DefaultCellStyle.BackColor = Color.WhiteSmoke
        Col15C.Width = 50

        'Colonna della { Cliente }
        Col20.HeaderText = "Destinatario"
        ' This column fills whatever width the other visible columns leave, so it is the one that
        ' grows and shrinks with the form.
        Col20.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Col20.Width = 150
        'Colonna della { Documento }
        Col18.HeaderText = "Documento"
        Col18.Width = 250
        '--------------------------------'
        Col19.HeaderText = " "
        Col19.Width = 100
        'Colonna della { Esito }
        Col3A.HeaderText = "Esito"
        Col3A.Width = 150
        Col4.HeaderText = "IdEsito"
        Col4.Width = 120
        Col7.Text = "Apri"
        'Colonna della { Visualizza }
        Col7.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        ' With UseColumnTextForButtonValue every row's button shows "Apri" whatever the cell value
        ' is.
        Col7.UseColumnTextForButtonValue = True
        Col7.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Col7.Width = 40

        'Colonna della { Immagine delle Stato }
        Col8_6.HeaderText = ""
        Col8_6.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Col8_6.Width = 35
        'Colonna della { Spunta }
        ColA.HeaderText = ""
        ColA.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColA.Width = 40

        Col5_5.HeaderText = "PartitaIva"
        Col5_5.Width = 120
        '---------------------'
        Col8.HeaderText = "CodiceEsito"
        Col8.Width = 120
        Col9.HeaderText = "NomeFile"
        Col9.Width = 120
        ' These three columns get no width because they stay hidden.
        Col10.HeaderText = "RagioneSocialeDestinatario"
        Col12.HeaderText = "PartitaIvaDestinatario"
        ColA_5.HeaderText = "CodiceFiscaleDestinatario"

        'Inserisco le colonne dentro la Griglia----------------'
        Griglia.Columns.Insert(0, Col5)
        Griglia.Columns.Insert(1, Col5_6)
        Griglia.Columns.Insert(2, Col5a)
        Griglia.Columns.Insert(3, Col6_6)
        Griglia.Columns.Insert(4, Col15C)
        Griglia.Columns.Insert(5, Col20)
        Griglia.Columns.Insert(6, Col18)
        Griglia.Columns.Insert(7, Col19)
        Griglia.Columns.Insert(8, Col3A)
        Griglia.Columns.Insert(9, Col4)
        Griglia.Columns.Insert(10, Col7)
        Griglia.Columns.Insert(11, Col8_6)
        Griglia.Columns.Insert(12, ColA)
        Griglia.Columns.Insert(13, Col5_5)
        Griglia.Columns.Insert(14, Col8)
        Griglia.Columns.Insert(15, Col9)
        Griglia.Columns.Insert(16, Col10)
        Griglia.Columns.Insert(17, Col12)
        Griglia.Columns.Insert(18, ColA_5)
        ' Only Ricezione, the two unnamed columns after it, Destinatario, Documento, Esito, the
        ' Apri button, the status image and the check column are shown; the rest are hidden.
        Griglia.Columns(0).Visible = False
        Griglia.Columns(1).Visible = False
        Griglia.Columns(7).Visible = False
        Griglia.Columns(9).Visible = False
        Griglia.Columns(13).Visible = False
        Griglia.Columns(14).Visible = False
        Griglia.Columns(15).Visible = False
        Griglia.Columns(16).Visible = False
        Griglia.Columns(17).Visible = False
        Griglia.Columns(18).Visible = False

        'Definisco le colonne dopo la 8 non ordinabili-'
        For a As Integer = 0 To Griglia.ColumnCount - 1 Step 1
            ' Only columns 0 to 8 keep their sort mode; the button, image, check box and all later
            ' columns cannot be sorted by clicking their header.
            If a > 8 Then
                Griglia.Columns(a).SortMode = DataGridViewColumnSortMode.NotSortable
            End If
        Next
        Griglia.Visible = True
        '-------------------------------------------------------'
    End Sub

End Class
