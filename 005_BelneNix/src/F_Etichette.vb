''' <summary>
''' Offers print options for parcel labels and keeps them between sessions through stored named
''' variables. Load restores the saved choices, Stampa_Click copies them into global flags and a
''' report name before showing the print preview form, and FormClosing stores them again.
''' </summary>
Public Class F_Etichette

    Private Sub F_Etichette_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Boolean.GetHashCode yields 1 for True and 0 for False, so the checkbox is stored as an
        ' integer that Load reads back.
        ScriviVarInteger("F_Etichette_StampaNoteEtichettaPacco", StampaNoteEtichettaPacco.Checked.GetHashCode)
        ' A disabled checkbox has been forced off by Load, so saving it would overwrite the user's
        ' stored preference.
        If StampaLogoMittenteEtichettePacchi.Enabled = True Then
            ScriviVarInteger("F_Etichette_StampaLogoMittenteEtichettePacchi", StampaLogoMittenteEtichettePacchi.Checked.GetHashCode)
        End If
        ScriviVarString("F_Etichette_NumeroEtichettePerFoglio", NumeroEtichettePerFoglio.Text)
    End Sub

    Private Sub F_Etichette_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        If StampaNoteEtichettaPacco.Visible = True Then
            StampaNoteEtichettaPacco.Checked = Converti10(LeggiVarInteger("F_Etichette_StampaNoteEtichettaPacco"))
        End If
        If g_VisualizzaLogoInStampaDocumenti = False Then
            StampaLogoMittenteEtichettePacchi.Checked = False
            StampaLogoMittenteEtichettePacchi.Enabled = False
        Else
            StampaLogoMittenteEtichettePacchi.Enabled = True
            StampaLogoMittenteEtichettePacchi.Checked = Converti10(LeggiVarInteger("F_Etichette_StampaLogoMittenteEtichettePacchi"))
        End If
        NumeroEtichettePerFoglio.Text = LeggiVarString("F_Etichette_NumeroEtichettePerFoglio")
        ' With nothing stored, the single vertical label layout is the default.
        If NumeroEtichettePerFoglio.Text = "" Then
            NumeroEtichettePerFoglio.Text = "1 Etichetta (Verticale)"
        End If
    End Sub

    Private Sub Stampa_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stampa.Click
        g_StampaNoteEtichettePacchi = StampaNoteEtichettaPacco.Checked
        g_StampaLogoMittenteEtichettePacchi = StampaLogoMittenteEtichettePacchi.Checked
        ' The report is chosen by exact text match, so any other text leaves g_ReportStampa at its
        ' previous value.
        If NumeroEtichettePerFoglio.Text = "1 Etichetta (Verticale)" Then
            g_ReportStampa = "StampaEtichettaPacco"
        End If
        If NumeroEtichettePerFoglio.Text = "4 Etichette (Orizzontale)" Then
            g_ReportStampa = "StampaEtichettaPacco4"
        End If
        Me.Cursor = Cursors.WaitCursor
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default
    End Sub

End Class
