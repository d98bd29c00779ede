' Sets up the warehouse article list window: it restores its size from a shared INI file, loads
' saved filter choices, fills the warehouse pickers and refreshes the article grid. Global
' variables carry state between this form and the rest of the program. A refresh flag and the
' saved scroll row and selected row are read each time the form is activated. The saved rows are
' cleared on closing, and the print preview form is closed with it.
Imports ActiveReports.Viewer

Imports System.IO


Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form

    Private Sub F_Magazzino_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The INI section is the form's Name. "No" restores the saved Width and Height, "Si"
        ' maximizes, and with any other value or no file the designer size is kept.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Integer division centres the form in the working area: a height of 1000 and a
                ' form height of 600 give Top = 500 - 300 = 200.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_Magazzino_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Errors are ignored here, so a saved row index beyond the current grid rows skips the
        ' rest of the restore without any message.
        On Error Resume Next
        ' The grid and the two helper datasets are reloaded only when the global flag asks for it,
        ' and the flag is cleared right away so that later activations don't reload again.
        If g_AggiornaF_MagazzinoInActivated = True Then
            AggiornaGrigliaArticoli()
            g_AggiornaF_MagazzinoInActivated = False

            CaricaDatasetGenericoDiAppoggio("TabellaArticoliCheNonMovimentano")
            CaricaDatasetGenericoDiAppoggio("TabellaArticoli")

        End If
        ' Zero means nothing is stored. The scroll position is applied once and then reset, but
        ' the selected row stays stored until the form closes.
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If
        If g_RigaSelezionataMagazzino <> 0 Then
            Griglia.Focus()
            Griglia.Rows(g_RigaSelezionataMagazzino).Selected = True
            Indice.Text = Griglia.Rows(g_RigaSelezionataMagazzino).Cells(0).FormattedValue
            Griglia.Focus()
        End If
        On Error GoTo 0
    End Sub


    Private Sub F_Magazzino_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
        ' Both row globals are reset so that the next instance of this form opens without a
        ' restored scroll or selection.
        g_RigaSelezionataMagazzino = 0
        g_PrimaRigaVisualizzata = 0
        ChiudiForm(F_AnteprimaDiStampa)
        On Error GoTo 0
    End Sub

    Private Sub F_Magazzino_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm

        Me.Text = "BelneNix    -    Magazzino"

        Dim Tooltip1 As New ToolTip()

        Tooltip1.SetToolTip(Me.ResetCampiRicerca, "Reset campi di ricerca")


        If g_Utente <> "Amministratore" Then
            If g_PermessiStampaEtichette = False Then Etichette.Visible = False

        End If

        Me.Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Me.Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Me.Griglia.DefaultCellStyle.ForeColor = Color.Black

        ' Each group of options is read from saved values. If no option in a group comes back
        ' checked, the group falls back to Tutti, Tutti2 or CercaIniziali, so one option per group
        ' is always on.
        Me.SoloAttivi.Checked = Converti10(LeggiVarInteger("F_Magazzino_SoloAttivi"))
        Me.SoloNonAttivi.Checked = Converti10(LeggiVarInteger("F_Magazzino_SoloNonAttivi"))
        Me.Tutti.Checked = Converti10(LeggiVarInteger("F_Magazzino_Tutti"))
        If Me.SoloAttivi.Checked = False And Me.SoloNonAttivi.Checked = False And Me.Tutti.Checked = False Then Me.Tutti.Checked = True

        Me.SoloArticoli.Checked = Converti10(LeggiVarInteger("F_Magazzino_SoloArticoli"))
        Me.SoloArticoliComposti.Checked = Converti10(LeggiVarInteger("F_Magazzino_SoloArticoliComposti"))
        Me.Tutti2.Checked = Converti10(LeggiVarInteger("F_Magazzino_Tutti2"))
        If Me.SoloArticoli.Checked = False And Me.SoloArticoliComposti.Checked = False And Me.Tutti2.Checked = False Then Me.Tutti2.Checked = True

        Me.NascondiPrezziZero.Checked = Converti10(LeggiVarInteger("F_Magazzino_NascondiPrezziZero"))
        Me.NascondiPrezziDiversiDaZero.Checked = Converti10(LeggiVarInteger("F_Magazzino_NascondiPrezziDiversiDaZero"))
        Me.CercaIniziali.Checked = Converti10(LeggiVarInteger("F_Magazzino_CercaIniziali"))
        Me.CercaInQualunqueParte.Checked = Converti10(LeggiVarInteger("F_Magazzino_CercaInQualunqueParte"))

        Me.CercaEsatta.Checked = Converti10(LeggiVarInteger("F_Magazzino_CercaEsatta"))

        If Me.CercaIniziali.Checked = False And Me.CercaInQualunqueParte.Checked = False And Me.CercaEsatta.Checked = False Then Me.CercaIniziali.Checked = True

        Me.NoQtaUgualeAZero.Checked = Converti10(LeggiVarInteger("F_Magazzino_NoQtaUgualeAZero"))
        Me.NoQtaMinoreDiZero.Checked = Converti10(LeggiVarInteger("F_Magazzino_NoQtaMinoreDiZero"))
        Me.NoQtaMaggioreDiZero.Checked = Converti10(LeggiVarInteger("F_Magazzino_NoQtaMaggioreDiZero"))
        NascondiColonneOrdinatiToolStripMenuItem.Checked = Converti10(LeggiVarInteger("F_Magazzino_NascondiColonneOrdinatiToolStripMenuItem"))

        Campo5.BackColor = g_ColoreAgente
        If g_EsistenzaAgenti = False Then
            LabelCampo5.Enabled = False
            Campo5.Enabled = False
        End If

        SoloAttivi.TabStop = False : SoloNonAttivi.TabStop = False : Tutti.TabStop = False
        CercaIniziali.TabStop = False : CercaInQualunqueParte.TabStop = False

        ' Mid with Len - 1 drops the last character of each configured field name, so "ABC:"
        ' becomes "ABC". The same trimmed text fills the group combo, its default value and the
        ' four labels.
        ComboGruppo.Items.Add(Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1))
        ComboGruppo.Items.Add(Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1))
        ComboGruppo.Items.Add(Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1))
        ComboGruppo.Items.Add(Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1))

        ComboGruppo.Items.Add("Gruppo Provv.")

        ComboPrezzo.Text = LeggiVarString("F_Magazzino_Combo5")
        ComboGruppo.Text = LeggiVarString("F_Magazzino_Combo6")

        If ComboPrezzo.Text = "" Then ComboPrezzo.Text = "Vendita 1"
        If ComboGruppo.Text = "" Then ComboGruppo.Text = Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)


        LabelCampo1.Text = Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1) & " ..."
        LabelCampo2.Text = Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1) & " ..."
        LabelCampo3.Text = Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1) & " ..."
        LabelCampo4.Text = Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1) & " ..."

        CaricaComboArticoli()
        ' The flag is held True only while the warehouse combos are refilled and their enabled
        ' state is set.
        NonFareSelectedIndexChangedMagazzini = True
        CaricaMagazzini()

        If g_EsistenzaPiuMagazzini = True Then
            Me.Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Me.Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If

        NonFareSelectedIndexChangedMagazzini = False

        ' Opening from the counter call disables the whole warehouse group box, so the warehouse
        ' filters are fixed.
        If g_ChiamaArticoloDaBanco = True Then
            GroupBoxMagazzino.Enabled = False
        End If

        AggiornaGrigliaArticoli()

        ' This flag is set only after the first grid refresh, at the very end of loading.
        LoadEffettuato = True

    End Sub

    Sub CaricaMagazzini()
        On Error Resume Next
        ' Both combos are cleared together because they are parallel lists: the item at index n in
        ' CodiceMagazzino is the code of the description at index n in Magazzino.
        Me.CodiceMagazzino.Text = "" : CodiceMagazzino.Items.Clear()
        Me.Magazzino.Text = "" : Magazzino.Items.Clear()

        ' With several warehouses, "Tutti" comes first, then up to 20 rows of VMagazzini, and the
        ' scan stops at the first empty code. With one warehouse, only the current warehouse is
        ' listed.
        If g_EsistenzaPiuMagazzini = True Then
            CodiceMagazzino.Items.Add("Tutti")
            Magazzino.Items.Add("Tutti")
            Dim i As Integer
            For i = 1 To 20
                If VMagazzini(i, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                    Magazzino.Items.Add(VMagazzini(i, 2))
                Else
                    Exit For
                End If
            Next
        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If

        ' Both texts are then set to the current warehouse, whichever list was built.
        Me.CodiceMagazzino.Text = g_CodiceMagazzino
        Me.Magazzino.Text = g_DescrizioneMagazzino

        On Error GoTo 0
    End Sub
End Class
