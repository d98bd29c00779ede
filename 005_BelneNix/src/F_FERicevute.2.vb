' Manages a window that lists received electronic invoices in two visible grids, saves its layout
' and export options, and works with an invoice web service and an Access database through an OLE
' DB connection. Load restores the saved options and checks that the database file exists. It then
' opens the shared connection and checks read authorizations with the web service before filling
' the grids through AggiornaGriglia. Shown applies the size stored in a shared ini file, while
' Resize and AggiornaGriglia realign the selection buttons to the grids' scrollbars. On closing,
' the form saves its size and options and closes the connection. If an invoice's read state
' changed, it also starts the local update and the notification timer.
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.FunzioniGenerali
Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    Private Sub F_FERicevute_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        ' GetHashCode on a Boolean gives 1 for True and 0 for False, so each checkbox is stored as
        ' an integer that Load turns back into a check state through Converti10.
        ScriviVarInteger("F_FERicevute_DataRicezioneInNomeFile", DataRicezioneInNomeFile.Checked.GetHashCode)
        ScriviVarInteger("F_FERicevute_OmettiCodiceArticolo", OmettiCodiceArticolo.Checked.GetHashCode)
        ScriviVarInteger("F_FERicevute_EsportaMetaDati", EsportaMetaDati.Checked.GetHashCode)
        ScriviVarInteger("F_FERicevute_EsportaFatturaFirmata", EsportaFatturaFirmata.Checked.GetHashCode)
        ScriviVarInteger("F_FERicevute_DataFattura", ConvertiTrueFalse(DataFattura.Checked))
        ScriviVarInteger("F_FERicevute_DataRicezione", ConvertiTrueFalse(DataRicezione.Checked))
        ' Load reopens this shared connection only when its state is Closed, so the next opening
        ' of the form starts from a fresh connection.
        Call ConnessioneDBFE.Close()
        ' The local update runs only if all four conditions hold: a read state changed during this
        ' session, the credentials are still set, the updater executable sits in the application
        ' folder, and it is not already running.
        If ModificataLetturaDiAlmenoUnaFattura = True Then
            If g_CodiceClientezalvoVo <> "" Then
                If File.Exists(My.Application.Info.DirectoryPath & "\AggiornaSituazioneLocaleFE.exe") = True Then
                    If EseguibileInEsecuzione("AggiornaSituazioneLocaleFE.exe") = False Then
                        Call EseguiAggiornamentoFESuDBLocale()
                        ' Notifications restart only when automatic notifications are enabled on
                        ' F_PrimoAvvio.
                        If F_PrimoAvvio.NotificheFEAutomatiche.Checked = True Then
                            F_PrimoAvvio.TimerNotificheFE.Enabled = True
                            F_PrimoAvvio.TimerNotificheFE.Start()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub F_FERicevute_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            ' A value of "No" means a stored size is applied and the form is centred in the screen
            ' working area. For example, a width of 1200 on a 1920-wide area gives Left 360. "Si"
            ' maximizes the form, and any other value or a missing file leaves the designer size.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub F_FERicevute_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Call PosizionaPulsanti()
    End Sub

    Public Sub PosizionaPulsanti()
        ' Button X positions are laid out for a 1280-wide form and shift with the width. At a
        ' width of 1400, SelezionaTutte sits at 1400-1280+854=974. When the grid's vertical
        ' scrollbar is hidden, the buttons move 17 pixels right, into the space the scrollbar
        ' would take.
        If (From c1 In Griglia.Controls.OfType(Of VScrollBar)() Select c1).First.Visible = True Then
            SelezionaTutte.Location = New Point((Me.Width - 1280 + 854), 27)
            DeselezionaTutte.Location = New Point((Me.Width - 1280 + 874), 27)
            ImpostaComeArchiviate.Location = New Point((Me.Width - 1280 + 781), 27)
        Else
            SelezionaTutte.Location = New Point((Me.Width - 1280 + 854) + 17, 27)
            DeselezionaTutte.Location = New Point((Me.Width - 1280 + 874) + 17, 27)
            ImpostaComeArchiviate.Location = New Point((Me.Width - 1280 + 781) + 17, 27)
        End If
        ' The same rule applies to the second grid, whose buttons sit on the row at Y 267.
        If (From c1 In Griglia2.Controls.OfType(Of VScrollBar)() Select c1).First.Visible = True Then
            SelezionaTutte2.Location = New Point((Me.Width - 1280 + 854), 267)
            DeselezionaTutte2.Location = New Point((Me.Width - 1280 + 874), 267)
            ImpostaComeNuove.Location = New Point((Me.Width - 1280 + 781), 267)
        Else
            SelezionaTutte2.Location = New Point((Me.Width - 1280 + 854) + 17, 267)
            DeselezionaTutte2.Location = New Point((Me.Width - 1280 + 874) + 17, 267)
            ImpostaComeNuove.Location = New Point((Me.Width - 1280 + 781) + 17, 267)
        End If
    End Sub

    Private Sub Chiudi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_FERicevute_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    FE Ricevute"
        Me.Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.Griglia.DefaultCellStyle.ForeColor = Color.Black
        Me.Griglia2.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.Griglia2.DefaultCellStyle.ForeColor = Color.Black
        Me.GrigliaTemp.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.GrigliaTemp.DefaultCellStyle.ForeColor = Color.Black
        Me.GrigliaTemp2.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.GrigliaTemp2.DefaultCellStyle.ForeColor = Color.Black
        ' The date filter starts 60 days before today.
        Me.Dal.Text = DateAdd(DateInterval.Day, -60, Now.Date)
        Me.Anno.Items.Add("")
        ' The loop runs Ni12 from -1 to 10. After the blank entry, the list holds next year down
        ' to ten years ago, twelve years in all.
        Dim Ni12 As Integer = -1
        While Ni12 <= 10
            Me.Anno.Items.Add(Year(Now) - Ni12)
            Ni12 = Ni12 + 1
        End While
        Me.DataRicezione.Checked = Converti10(LeggiVarInteger("F_FERicevute_DataRicezione"))
        Me.DataFattura.Checked = Converti10(LeggiVarInteger("F_FERicevute_DataFattura"))
        ' This keeps at least one of the two date choices checked, with receipt date as the
        ' default.
        If Me.DataRicezione.Checked = False And Me.DataFattura.Checked = False Then Me.DataRicezione.Checked = True
        Me.DataRicezioneInNomeFile.Checked = Converti10(LeggiVarInteger("F_FERicevute_DataRicezioneInNomeFile"))
        Me.OmettiCodiceArticolo.Checked = Converti10(LeggiVarInteger("F_FERicevute_OmettiCodiceArticolo"))
        Me.EsportaMetaDati.Checked = Converti10(LeggiVarInteger("F_FERicevute_EsportaMetaDati"))
        Me.EsportaFatturaFirmata.Checked = Converti10(LeggiVarInteger("F_FERicevute_EsportaFatturaFirmata"))
        ' A missing database file stops loading: the form closes and Exit Sub skips every later
        ' step.
        If Not File.Exists(g_PercorsoDBFE) = True Then
            MsgBox("Errore imprevisto! Si consiglia di chiudere BelneNix ed eseguire un'ottimizzazione del database.", MsgBoxStyle.Exclamation)
            Me.Close()
            Exit Sub
        End If
        ' The connection is opened only when closed, so one that is already open is reused.
        If ConnessioneDBFE.State = ConnectionState.Closed Then
            ConnessioneDBFE.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & g_PercorsoDBFE & ";Jet OLEDB:Database Password=ARCHIVE_PASSWORD_PLACEHOLDER"
            ConnessioneDBFE.Open()
        End If
        Dim InformazioniAutorizzazione As New com.welretec.testfppa.Autorizzazione
        ' The test URL is used only when running from the development build folder with the
        ' production-service flag off. Otherwise the production URL is used.
        If LCase(Application.StartupPath) = LCase("F:\SVILUPPO\BelneNix\Progetto\bin\Debug") And g_UtilizzaWebService2CSolProduzione = False Then
            FatturaPassivaPA1.Url = (My.Settings.UrlFatturaPassivaPATest)
        Else
            FatturaPassivaPA1.Url = (My.Settings.UrlFatturaPassivaPA)
        End If
        ' The password is sent as ASCII bytes. A response with no IPA codes authorized for reading
        ' counts as a failed access: it clears the global credentials, which also skips the update
        ' on closing, and closes the form.
        InformazioniAutorizzazione = FatturaPassivaPA1.GetAutorizzazioni(g_CodiceClientezalvoVo, System.Text.Encoding.ASCII.GetBytes(g_PasswordCifratazalvoVo))
        If InformazioniAutorizzazione.CodiciIpaAutorizzatiLettura Is Nothing OrElse InformazioniAutorizzazione.CodiciIpaAutorizzatiLettura.Length = 0 Then
            g_CodiceClientezalvoVo = ""
            g_PasswordCifratazalvoVo = ""
            MsgBox("Errore accesso!", MsgBoxStyle.Critical)
            Me.Close()
            Exit Sub
        End If
        ' This reset makes FormClosing run the local update only if a read state changes after
        ' this load.
        ModificataLetturaDiAlmenoUnaFattura = False
        Call AggiornaGriglia()
    End Sub

    Public Sub AggiornaGriglia()
        Me.Cursor = Cursors.WaitCursor
        ' Columns are sized first, the two temporary grids are filled, and CompilaGriglia then
        ' builds the visible grids. Buttons are repositioned last because the new row count can
        ' show or hide the scrollbars.
        Call DimensionaGriglia()
        Call AggiornaGrigliaTemp()
        Call AggiornaGrigliaTemp2()
        Call CompilaGriglia()
        Griglia.ClearSelection()
        Griglia2.ClearSelection()
        Call PosizionaPulsanti()
        ' The counter reports the rows of GrigliaTemp, not those of the visible grid.
        LabelNumeroDocumenti.Text = "Doc. visualizzati: " & GrigliaTemp.RowCount
        Me.Cursor = Cursors.Default
    End Sub

End Class
