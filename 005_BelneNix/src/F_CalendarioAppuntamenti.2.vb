' Sets up and persists the appointment calendar form across its lifecycle. Load prepares grids,
' view choice, calendar type, hour range and lists, then runs the first appointment load.
' Activated reloads only what the shared flags ask for. Closing saves the same settings Load reads
' back. Shown restores the saved size. NonEseguireCaricaAppuntamenti stays True during Load so
' appointments load only once, after everything they depend on is set.
Imports System.Data.OleDb
Imports System.Math
Imports System.io


Partial Public Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form


    Private Sub F_CalendarioAppuntamenti_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Nothing happens without the ini file. With Full "No", the stored size is used and
        ' centred on the working area by integer division: a height of 600 on a 1080 area gives
        ' Top 540 - 300 = 240. With "Si" the form is maximized, and any other value keeps the
        ' designer size.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
            End If
        End If

    End Sub

    Private Sub F_CalendarioAppuntamenti_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated

        ' In move-appointment mode, printing and the reference group are locked until the mode
        ' ends.
        If ModalitaSpostaAppuntamento = True Then
            GroupBoxModalitaSpostaAppuntamento.Visible = True
            Stampa.Enabled = False
            GroupBoxRiferimento.Enabled = False
        Else
            Stampa.Enabled = True
            GroupBoxRiferimento.Enabled = True
        End If
        ' References reload when either flag is set. Only AggiornaRiferimenti is cleared here,
        ' because AppuntamentoCreatoModificato is still needed by the next block.
        If AggiornaRiferimenti = True Or AppuntamentoCreatoModificato = True Then
            CaricaRiferimenti()
            AggiornaRiferimenti = False
        End If

        If AppuntamentoCreatoModificato = True Then
            CaricaAppuntamenti()
            EvidenziaDateConAppuntamentiNelCalendario()
            AppuntamentoCreatoModificato = False
        End If
        ' A saved scroll position is applied once and then reset. Zero means there is nothing to
        ' restore.
        If PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = PrimaRigaVisualizzata

            PrimaRigaVisualizzata = 0
        End If
    End Sub
    Private Sub F_CalendarioAppuntamenti_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Boolean GetHashCode gives 1 for True and 0 for False, which Load turns back through Val
        ' and Converti10.
        ScriviVarString("F_CalendarioAppuntamenti_VisualizzazioneGiornaliera", VisualizzazioneGiornaliera.Checked.GetHashCode)
        ScriviVarString("F_CalendarioAppuntamenti_VisualizzazioneSettimanale", VisualizzazioneSettimanale.Checked.GetHashCode)
        ' The hour keys include the calendar type, so Appuntamenti and Interventi each keep their
        ' own range. Values are saved under the type selected at closing.
        ScriviVarString("F_Calendario" & TipoCalendario.Text & "_OraInizio", OraInizio.Text)
        ScriviVarString("F_Calendario" & TipoCalendario.Text & "_OraFine", OraFine.Text)
        ScriviVarString("F_Calendario" & TipoCalendario.Text & "_Intervallo", Intervallo.Text)
        ScriviVarString("F_CalendarioAppuntamenti_Riferimento", Riferimento.Text)
        ScriviVarString("F_CalendarioAppuntamenti_TipoCalendario", TipoCalendario.Text)
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    Private Sub F_CalendarioAppuntamenti_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        Dim tip As System.Windows.Forms.ToolTip
        Dim colore As System.Drawing.Color
        Dim TipoCal As String
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Calendario Appuntamenti"
        ' No load until the lists and the dates are in place (cleared below).
        NonEseguireCaricaAppuntamenti = True

        tip = New System.Windows.Forms.ToolTip
        tip.SetToolTip(AnnullaSpostaAppuntamento, "Annulla modalità sposta appuntamento ...")

        Griglia.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        Griglia.ColumnHeadersDefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        GrigliaTemp.DefaultCellStyle.Font = New System.Drawing.Font("Arial", 9, FontStyle.Regular)
        GrigliaTemp.DefaultCellStyle.ForeColor = Color.Black

        VisualizzazioneSettimanale.TabStop = (False)
        VisualizzazioneGiornaliera.TabStop = (False)
        VisualizzazioneGiornaliera.Checked = Converti10(Val(LeggiVarString("F_CalendarioAppuntamenti_VisualizzazioneGiornaliera")))
        VisualizzazioneSettimanale.Checked = Converti10(Val(LeggiVarString("F_CalendarioAppuntamenti_VisualizzazioneSettimanale")))
        ' When neither option was saved as checked, for example when the settings are empty, the
        ' daily view is the default.
        If VisualizzazioneGiornaliera.Checked = False And VisualizzazioneSettimanale.Checked = False Then
            VisualizzazioneGiornaliera.Checked = True
        End If

        TipoCal = LeggiVarString("F_CalendarioAppuntamenti_TipoCalendario")

        ' Any stored type other than the two known ones falls back to Appuntamenti.
        If TipoCal = "Appuntamenti" Then
            TipoCalendario.Text = "Appuntamenti"
        ElseIf TipoCal = "Interventi" Then
            TipoCalendario.Text = "Interventi"
        Else
            TipoCalendario.Text = "Appuntamenti"
        End If

        ' CaricaIntervalli builds its keys from TipoCalendario.Text, so it must run after the type
        ' is set.
        CaricaIntervalli()
        CaricaRiferimenti()
        CaricaZone()
        AggiornaSelezioneCalendario()
        Riferimento.Text = LeggiVarString("F_CalendarioAppuntamenti_Riferimento")

        ' The flag is cleared only now, so the single load below sees the final type, hours and
        ' reference.
        NonEseguireCaricaAppuntamenti = False
        CaricaAppuntamenti()
        EvidenziaDateConAppuntamentiNelCalendario()

    End Sub

    Public Sub CaricaIntervalli()

        ' A saved start hour means a saved range exists. The flag is raised while the three fields
        ' are filled from storage and lowered afterwards.
        If LeggiVarString("F_Calendario" & TipoCalendario.Text & "_OraInizio") <> "" Then
            NonAggiornareParametriIntervalli = True
            OraInizio.Text = LeggiVarString("F_Calendario" & TipoCalendario.Text & "_OraInizio")
            OraFine.Text = LeggiVarString("F_Calendario" & TipoCalendario.Text & "_OraFine")
            Intervallo.Text = LeggiVarString("F_Calendario" & TipoCalendario.Text & "_Intervallo")
            NonAggiornareParametriIntervalli = False
        Else
            ' The default range leaves Intervallo untouched, so the check below supplies its
            ' default.
            OraInizio.Text = "09:00"
            OraFine.Text = "19:00"
        End If


        ' An empty interval, whether saved or unset, becomes 30 minutes.
        If Intervallo.Text = "" Then
            Intervallo.Text = "30 min."
        End If
    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub


End Class
