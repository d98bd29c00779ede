' Shows the IVA register and settlement for a year and a monthly, quarterly or annual period
' chosen on the form. Load restores the saved period and ordering options and defaults the period
' combos to today's month or quarter. While it does so, NonEffettuareCarica is set, so the change
' events these assignments raise do not each trigger a reload. CaricaLiquidazioneIVA then runs
' once. It zeroes the shared global and TMP totals, fills the grid from sales, corrispettivi and
' purchases, calls Calcola and copies the resulting totals back into the globals. Closing saves
' the options and the window size for the next Load and Shown.
Partial Public Class F_RegistroIva
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns a fragment that starts with "and", so it must be appended to an existing WHERE
    ''' clause. The year filter is always present. Monthly mode adds one month, quarterly adds a
    ''' month range, and annual adds nothing, so the whole year is covered.
    ''' </summary>
    Function QueryGenerale() As String

        Dim Query As String = "and Year(DataLiquidazioneIva) = " & Val(Anno.Text) & " "

        If Mensile.Checked = True Then Query = Query & " and Month(DataLiquidazioneIva) = " & ConvertiMeseInNumero(Mese.Text) & " "

        If Trimestrale.Checked = True Then
            ' Matches the exact combo label, so "3° Trimestre" adds months 7 to 9. If the text
            ' matches none of the four labels, no month limit is added and the query spans the
            ' whole year.
            If Trimestre.Text = "1° Trimestre" Then Query = Query & " and Month(DataLiquidazioneIva) >= 1 and Month(DataLiquidazioneIva) <= 3 "
            If Trimestre.Text = "2° Trimestre" Then Query = Query & " and Month(DataLiquidazioneIva) >= 4 and Month(DataLiquidazioneIva) <= 6 "
            If Trimestre.Text = "3° Trimestre" Then Query = Query & " and Month(DataLiquidazioneIva) >= 7 and Month(DataLiquidazioneIva) <= 9 "
            If Trimestre.Text = "4° Trimestre" Then Query = Query & " and Month(DataLiquidazioneIva) >= 10 and Month(DataLiquidazioneIva) <= 12 "
        End If

        Return Query

    End Function

    Private Sub F_RegistroIva_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Only acts when the shared ini exists. "No" restores the saved width and height and
        ' centres the form, "Si" maximizes it, and any other value leaves the designer size.
        If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centres with integer division. A working area 1080 high and a form 600 high give
                ' Top = 540 - 300 = 240.
                Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            Else
                If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub F_RegistroIva_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads once when the global flag is set, then clears the flag so later activations
        ' don't query again.
        If g_AggiornaRegistroIvaPerModificaDocumento = True Then
            CaricaLiquidazioneIVA()
            g_AggiornaRegistroIvaPerModificaDocumento = False
        End If
        Griglia.Focus()
    End Sub

    Private Sub F_RegistroIva_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Error suppression covers only closing the preview form. GoTo 0 restores normal error
        ' handling before the settings are saved.
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0
        ' Each option is stored as an integer through ConvertiTrueFalse, and Load reads it back
        ' with Converti10.
        ScriviVarInteger("F_RegistroIva_Mensile", ConvertiTrueFalse(Mensile.Checked))
        ScriviVarInteger("F_RegistroIva_Annuale", ConvertiTrueFalse(Annuale.Checked))
        ScriviVarInteger("F_RegistroIva_Trimestrale", ConvertiTrueFalse(Trimestrale.Checked))
        ScriviVarInteger("F_RegistroIva_OrdinamentoCrescente", ConvertiTrueFalse(OrdinamentoCrescente.Checked))
        ScriviVarInteger("F_RegistroIva_OrdinamentoDecrescente", ConvertiTrueFalse(OrdinamentoDecrescente.Checked))
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub

    Private Sub F_RegistroIva_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Registro e Liquidazione Iva"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        GrigliaTotali.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaTotali.DefaultCellStyle.ForeColor = Color.Black
        GrigliaTotali.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Italic)
        GrigliaTotali.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black

        ' Setting Anno, the radio buttons and the combos below raises change events whose handlers
        ' call CaricaLiquidazioneIVA. The flag turns those calls into no-ops until it is cleared
        ' after setup.
        NonEffettuareCarica = True

        Dim N As Integer
        ' N runs from -1 to 5, giving seven years: next year first, then down to five years back.
        For N = -1 To 5
            Anno.Items.Add(Year(Now) - N)
        Next
        Anno.Text = Year(Date.Now)

        Mensile.Checked = Converti10(LeggiVarInteger("F_RegistroIva_Mensile"))
        Annuale.Checked = Converti10(LeggiVarInteger("F_RegistroIva_Annuale"))
        Trimestrale.Checked = Converti10(LeggiVarInteger("F_RegistroIva_Trimestrale"))
        If Mensile.Checked = False And Annuale.Checked = False And Trimestrale.Checked = False Then Trimestrale.Checked = True
        OrdinamentoCrescente.Checked = Converti10(LeggiVarInteger("F_RegistroIva_OrdinamentoCrescente"))
        OrdinamentoDecrescente.Checked = Converti10(LeggiVarInteger("F_RegistroIva_OrdinamentoDecrescente"))
        If OrdinamentoCrescente.Checked = False And OrdinamentoDecrescente.Checked = False Then OrdinamentoCrescente.Checked = True

        If Mensile.Checked = True Then
            Mese.Text = ConvertiMeseInStringa(Val(DateTime.Now.Month))
            ' The hidden quarter combo still gets a valid label so QueryGenerale matches something
            ' if the mode is switched.
            Trimestre.Text = "1° Trimestre"
        End If
        If Trimestrale.Checked = True Then
            ' Maps the current month to its quarter, so month 5 selects "2° Trimestre".
            If Val(DateTime.Now.Month) >= 1 And Val(DateTime.Now.Month) <= 3 Then Trimestre.Text = "1° Trimestre"
            If Val(DateTime.Now.Month) >= 4 And Val(DateTime.Now.Month) <= 6 Then Trimestre.Text = "2° Trimestre"
            If Val(DateTime.Now.Month) >= 7 And Val(DateTime.Now.Month) <= 9 Then Trimestre.Text = "3° Trimestre"
            If Val(DateTime.Now.Month) >= 10 And Val(DateTime.Now.Month) <= 12 Then Trimestre.Text = "4° Trimestre"
            Mese.Text = "Gennaio"
        End If

        CaricaRiepilogoIva()

        Mensile.TabStop = False
        Annuale.TabStop = False
        Trimestrale.TabStop = False

        NonEffettuareCarica = False

        ' The single real load of the grid, run after the guard is lifted.
        CaricaLiquidazioneIVA()
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' First shows and enables both group boxes, then narrows by mode. Monthly hides the quarter
    ''' box, and quarterly hides the month box. Annual leaves both visible but disabled. Each mode
    ''' change also resets the active combo to today's month or quarter.
    ''' </summary>
    Sub AbilitaDisabilitaComboSelezione()

        GroupBoxTrimestre.Visible = True
        GroupBoxMese.Visible = True

        GroupBoxTrimestre.Enabled = True
        GroupBoxMese.Enabled = True

        If Mensile.Checked = True Then GroupBoxTrimestre.Visible = False : GroupBoxMese.Visible = True : Mese.Text = ConvertiMeseInStringa(Val(DateTime.Now.Month))
        If Trimestrale.Checked = True Then
            GroupBoxTrimestre.Visible = True
            GroupBoxMese.Visible = False
            If Val(DateTime.Now.Month) >= 1 And Val(DateTime.Now.Month) <= 3 Then Trimestre.Text = "1° Trimestre"
            If Val(DateTime.Now.Month) >= 4 And Val(DateTime.Now.Month) <= 6 Then Trimestre.Text = "2° Trimestre"
            If Val(DateTime.Now.Month) >= 7 And Val(DateTime.Now.Month) <= 9 Then Trimestre.Text = "3° Trimestre"
            If Val(DateTime.Now.Month) >= 10 And Val(DateTime.Now.Month) <= 12 Then Trimestre.Text = "4° Trimestre"
        End If
        If Annuale.Checked = True Then GroupBoxTrimestre.Enabled = False : GroupBoxMese.Enabled = False

    End Sub

    Private Sub Mensile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mensile.CheckedChanged
        AbilitaDisabilitaComboSelezione()
        CaricaLiquidazioneIVA()
    End Sub

    Private Sub Trimestrale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trimestrale.CheckedChanged
        AbilitaDisabilitaComboSelezione()
        CaricaLiquidazioneIVA()
    End Sub

    Private Sub Annuale_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Annuale.CheckedChanged
        AbilitaDisabilitaComboSelezione()
        CaricaLiquidazioneIVA()
    End Sub

    ''' <summary>
    ''' Uses "..." as the placeholder for computed amounts and zero euro for the amounts the user
    ''' can enter.
    ''' </summary>
    Sub PulisciCampi()

        IvaADebito.Text = "..."
        IvaACredito.Text = "..."
        IvaDaVersareACredito.Text = "..."
        IvaDaVersareADebito.Text = "..."
        SaldoPrecedenteADebito.Text = "0,00 €"
        SaldoPrecedenteACredito.Text = "0,00 €"
        AccontoGiaVersato.Text = "0,00 €"

    End Sub

    Sub CaricaLiquidazioneIVA()

        ' Returns immediately while Load is still populating controls.
        If NonEffettuareCarica = True Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        DimensionaGriglia()

        ' The grid stays hidden while rows are added and is shown again after the purchases.
        ' Refresh paints the wait cursor and the hidden grid before the slow queries start.
        Griglia.Visible = False

        EsistenzaCorrispettivi = False

        Me.Refresh()

        ' Every accumulator is zeroed so a reload starts from nothing rather than adding to the
        ' previous selection's totals.
        g_IvaVendite = 0
        g_IvaVenditeRegistrate = 0
        g_IvaVenditePagate = 0

        g_IvaAcquisti = 0
        g_IvaAcquistiRegistrate = 0
        g_IvaAcquistiPagate = 0

        TotaleADebitoTMP = 0
        TotaleACreditoTMP = 0

        TotaleAcquistiTMP = 0
        TotaleVenditeTMP = 0
        TotaleCorrispettiviTMP = 0

        ' Sales, corrispettivi and purchases are added in that order. Each is loaded as Immediata,
        ' then DifferiteRegistrate, then the paid records.
        InserisciVendite("Immediata")
        InserisciVendite("DifferiteRegistrate")
        InserisciVenditePagate()

        InserisciCorrispettivi("Immediata")
        InserisciCorrispettivi("DifferiteRegistrate")
        InserisciCorrispettiviPagati()

        InserisciAcquisti("Immediata")
        InserisciAcquisti("DifferiteRegistrate")
        InserisciAcquistiPagati()

        Griglia.Visible = True

        ' Annual mode disables and blanks the previous balance and advance fields. Other modes
        ' re-enable them and reload their values through CaricaRiepilogoIva before Calcola reads
        ' them.
        If Annuale.Checked = True Then
            AccontoGiaVersato.Enabled = False : SaldoPrecedenteADebito.Enabled = False : SaldoPrecedenteACredito.Enabled = False
            AccontoGiaVersato.Text = "" : SaldoPrecedenteADebito.Text = "" : SaldoPrecedenteACredito.Text = ""
        Else
            AccontoGiaVersato.Enabled = True : SaldoPrecedenteADebito.Enabled = True : SaldoPrecedenteACredito.Enabled = True
            CaricaRiepilogoIva()
        End If

        ' Runs after the balance fields are set. Afterwards the debit and credit TMP totals
        ' replace the zeroed g_IvaVendite and g_IvaAcquisti.
        Calcola()

        g_IvaVendite = TotaleADebitoTMP
        g_IvaAcquisti = TotaleACreditoTMP

        ' The calculation box grows to 121 when either carry-forward control is visible and
        ' shrinks to 54 otherwise.
        If RiportaCreditoInPeriodoSuccessivo.Visible = True Or RiportaDebitoInPeriodoSuccessivo.Visible = True Then
            GroupBoxCalcoli.Height = 121
        Else
            GroupBoxCalcoli.Height = 54
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Any change of month, quarter or year reloads the data and returns focus to the grid.
    ''' </summary>
    Private Sub Mese_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mese.SelectedIndexChanged
        CaricaLiquidazioneIVA()
        Griglia.Focus()
    End Sub

    Private Sub Trimestre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trimestre.SelectedIndexChanged
        CaricaLiquidazioneIVA()
        Griglia.Focus()
    End Sub

    Private Sub Anno_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Anno.SelectedIndexChanged
        CaricaLiquidazioneIVA()
        Griglia.Focus()
    End Sub

    Private Sub Esporta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

End Class
