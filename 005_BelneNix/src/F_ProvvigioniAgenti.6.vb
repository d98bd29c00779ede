' Manages the commission-by-agent window: each filter text box has an overlaid label that shows
' only while the box is empty and unfocused, and clicking that label puts the caret in its box.
' The date box Al is normalised and validated when it loses focus. Printing and record lookup pass
' their parameters through shared global variables to other forms before showing them, and reset
' those globals around the call. After a lookup returns a non-zero record index, the form reloads
' that record and refreshes the grid.
Partial Public Class F_ProvvigioniAgenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hides the overlay label, then selects any existing text so that typing replaces the whole
    ''' date rather than appending to it.
    ''' </summary>
    Private Sub Al_GotFocus(sender As Object, e As System.EventArgs) Handles Al.GotFocus
        LabelAl.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Label visibility is decided from the text as the user left it. If the later steps blank the
    ''' box, setting Text raises TextChanged, which re-evaluates the label from the new value.
    ''' </summary>
    Private Sub Al_LostFocus(sender As Object, e As System.EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then LabelAl.Visible = True Else LabelAl.Visible = False

        ' Conversion runs before validation, so the check sees the normalised form rather than the
        ' raw keystrokes.
        Al.Text = ConvertiInData(Al.Text)

        ' Anything that is still not a valid date after conversion is discarded, so the box holds
        ' either a valid date or nothing.
        If Not IsDateCris(Al.Text) Then Al.Text = ""
    End Sub
    ''' <summary>
    ''' Covers changes made from code, such as clearing the box while another control has focus. The
    ''' label returns only when the box is both empty and not focused, which keeps it from covering
    ''' text the user is typing.
    ''' </summary>
    Private Sub Al_TextChanged(sender As Object, e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Not Al.Focused Then LabelAl.Visible = True Else LabelAl.Visible = False
    End Sub
    ''' <summary>
    ''' Clicking the overlay label hides it and sends focus to the box. The box's GotFocus handler
    ''' then hides the label again and selects any text. RagioneSociale, PartitaIva, CodiceFiscale,
    ''' Comune and Provincia repeat this same four-handler pattern below.
    ''' </summary>
    Private Sub LabelCodice_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceAnagrafica.Focus()
    End Sub
    Private Sub CodiceAnagrafica_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodice.Visible = False
        If CodiceAnagrafica.Text <> "" Then
            CodiceAnagrafica.SelectAll()
        End If
    End Sub
    Private Sub CodiceAnagrafica_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then LabelCodice.Visible = True Else LabelCodice.Visible = False
    End Sub
    ''' <summary>
    ''' Same rule as Al: the label shows when the text is empty and the box is unfocused.
    ''' </summary>
    Private Sub CodiceAnagrafica_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        If CodiceAnagrafica.Text = "" And Not CodiceAnagrafica.Focused Then LabelCodice.Visible = True Else LabelCodice.Visible = False
    End Sub

    Private Sub LabelRagioneSociale_Click(sender As System.Object, e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub
    Private Sub RagioneSociale_GotFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then
            RagioneSociale.SelectAll()
        End If
    End Sub
    Private Sub RagioneSociale_LostFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then LabelRagioneSociale.Visible = True Else LabelRagioneSociale.Visible = False
    End Sub
    Private Sub RagioneSociale_TextChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And Not RagioneSociale.Focused Then LabelRagioneSociale.Visible = True Else LabelRagioneSociale.Visible = False
    End Sub

    Private Sub LabelPartitaIva_Click(sender As System.Object, e As System.EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub
    Private Sub PartitaIva_GotFocus(sender As System.Object, e As System.EventArgs) Handles PartitaIva.GotFocus
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then
            PartitaIva.SelectAll()
        End If
    End Sub
    Private Sub PartitaIva_LostFocus(sender As System.Object, e As System.EventArgs) Handles PartitaIva.LostFocus
        If PartitaIva.Text = "" Then LabelPartitaIva.Visible = True Else LabelPartitaIva.Visible = False
    End Sub
    Private Sub PartitaIva_TextChanged(sender As System.Object, e As System.EventArgs) Handles PartitaIva.TextChanged
        If PartitaIva.Text = "" And Not PartitaIva.Focused Then LabelPartitaIva.Visible = True Else LabelPartitaIva.Visible = False
    End Sub

    Private Sub LabelCodiceFiscale_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodiceFiscale.Click
        LabelCodiceFiscale.Visible = False
        CodiceFiscale.Focus()
    End Sub
    Private Sub CodiceFiscale_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.GotFocus
        LabelCodiceFiscale.Visible = False
        If CodiceFiscale.Text <> "" Then
            CodiceFiscale.SelectAll()
        End If
    End Sub
    Private Sub CodiceFiscale_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.LostFocus
        If CodiceFiscale.Text = "" Then LabelCodiceFiscale.Visible = True Else LabelCodiceFiscale.Visible = False
    End Sub
    Private Sub CodiceFiscale_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.TextChanged
        If CodiceFiscale.Text = "" And Not CodiceFiscale.Focused Then LabelCodiceFiscale.Visible = True Else LabelCodiceFiscale.Visible = False
    End Sub


    Private Sub LabelComune_Click(sender As System.Object, e As System.EventArgs) Handles LabelComune.Click
        LabelComune.Visible = False
        Comune.Focus()
    End Sub
    Private Sub Comune_GotFocus(sender As System.Object, e As System.EventArgs) Handles Comune.GotFocus
        LabelComune.Visible = False
        If Comune.Text <> "" Then
            Comune.SelectAll()
        End If
    End Sub
    Private Sub Comune_LostFocus(sender As System.Object, e As System.EventArgs) Handles Comune.LostFocus
        If Comune.Text = "" Then LabelComune.Visible = True Else LabelComune.Visible = False
    End Sub
    Private Sub Comune_TextChanged(sender As System.Object, e As System.EventArgs) Handles Comune.TextChanged
        If Comune.Text = "" And Not Comune.Focused Then LabelComune.Visible = True Else LabelComune.Visible = False
    End Sub


    Private Sub LabelProvincia_Click(sender As System.Object, e As System.EventArgs) Handles LabelProvincia.Click
        LabelProvincia.Visible = False
        Provincia.Focus()
    End Sub
    Private Sub Provincia_GotFocus(sender As System.Object, e As System.EventArgs) Handles Provincia.GotFocus
        LabelProvincia.Visible = False
        If Provincia.Text <> "" Then
            Provincia.SelectAll()
        End If
    End Sub
    Private Sub Provincia_LostFocus(sender As System.Object, e As System.EventArgs) Handles Provincia.LostFocus
        If Provincia.Text = "" Then LabelProvincia.Visible = True Else LabelProvincia.Visible = False
    End Sub
    Private Sub Provincia_TextChanged(sender As System.Object, e As System.EventArgs) Handles Provincia.TextChanged
        If Provincia.Text = "" And Not Provincia.Focused Then LabelProvincia.Visible = True Else LabelProvincia.Visible = False
    End Sub

    ''' <summary>
    ''' Refuses to open the preview when the grid has no rows. Otherwise it sets TipoStampa and
    ''' g_ReportStampa first, because the preview form reads these globals.
    ''' </summary>
    Private Sub StampaElencoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles StampaElencoToolStripMenuItem.Click
        If Griglia.RowCount = 0 Then
            MsgBox("Nessuna provvigione da stampare!", MsgBoxStyle.Critical)
        Else
            TipoStampa = "Normale"
            g_ReportStampa = "StampaProvvigioniAgenti"
            ' Show is non-modal, so the wait cursor lasts only while the preview form is being
            ' created and shown.
            Me.Cursor = Cursors.WaitCursor
            F_AnteprimaDiStampa.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Identical to the plain listing except for TipoStampa = "Dettagliata", which is the only
    ''' value that selects the detailed layout.
    ''' </summary>
    Private Sub DettagliataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DettagliataToolStripMenuItem.Click
        If Griglia.RowCount = 0 Then
            MsgBox("Nessuna provvigione da stampare!", MsgBoxStyle.Critical)
        Else
            TipoStampa = "Dettagliata"
            g_ReportStampa = "StampaProvvigioniAgenti"
            Me.Cursor = Cursors.WaitCursor
            F_AnteprimaDiStampa.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub Ricerca_Click(sender As System.Object, e As System.EventArgs) Handles Ricerca.Click

        ' Clears the shared lookup results first, so that an index left over from an earlier
        ' search is not mistaken for a new selection.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        ' Disposing the default instance makes the following ShowDialog build a fresh dialog,
        ' which then starts from the globals set just below.
        F_CercaInGriglia.Dispose()
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"   'Identifica la form da cui è chiamata anche in F_Magazzino_Griglia
        g_StringaDaCercareInGriglia_FormCercaInGriglia = RagioneSociale.Text
        ' ShowDialog blocks until the dialog closes. The search string is then cleared so that a
        ' later opening from elsewhere does not inherit it.
        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        ' Zero means nothing was chosen, and the form is left unchanged. For example, choosing
        ' record 42 clears the current fields, writes "42" into IndiceAnagrafica, loads that
        ' record by index, and refreshes the grid.
        If g_IndiceRicercato <> 0 Then
            PulisciCampiRagioneSociale()
            IndiceAnagrafica.Text = g_IndiceRicercato
            CaricaDatiAnagrafica("Indice")
            AggiornaGriglia()
        End If

    End Sub
    ''' <summary>
    ''' Both this handler and SelectionChanged clear the selection, so no row in the detail grid
    ''' ever stays highlighted, whether it is picked by mouse or by keyboard.
    ''' </summary>
    Private Sub GrigliaDettaglio_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GrigliaDettaglio.MouseUp
        GrigliaDettaglio.ClearSelection()
    End Sub
    Private Sub GrigliaDettaglio_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles GrigliaDettaglio.SelectionChanged
        GrigliaDettaglio.ClearSelection()
    End Sub

End Class
