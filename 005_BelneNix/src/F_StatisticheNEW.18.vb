' Event handlers for a statistics form that sets a date range, filters two document grids and
' places totals under them. The range lives as day/month/year text in Dal and Al. The month, year,
' calendar and current-month controls write that range, then call Aggiorna to refresh. The search
' boxes use overlay labels as placeholders, shown only while a box is empty and unfocused.
' PosizionaTotali aligns the total labels with the incoming and outgoing grid columns, and runs
' through a one-shot timer after a tab change.
Imports BelneNix.DichiarazioniGenerali

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    Private Sub Al_DoubleClick(sender As Object, e As EventArgs) Handles Al.DoubleClick
        ' Any error in the calendar round trip is skipped, so Aggiorna still runs and Al keeps its
        ' old text if the assignment fails.
        On Error Resume Next
        ' g_DataSelezionata is a shared global that carries the current end date into F_Calendario
        ' and the chosen date back out.
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        ' If the calendar leaves g_DataSelezionata empty, Al keeps its previous text, but Aggiorna
        ' still refreshes.
        If g_DataSelezionata <> "" Then Al.Text = g_DataSelezionata
        Aggiorna()
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Turns a month name plus the year in Anno into a first-to-last-day range. With an empty year
    ''' it returns without touching Dal or Al.
    ''' </summary>
    Private Sub Mese_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Mese.SelectedIndexChanged
        If Anno.Text = "" Then
            Exit Sub
        End If
        ' A month text that matches no case leaves Dal and Al as they were, yet Aggiorna still
        ' runs below.
        Select Case Mese.Text
            Case "Gennaio"
                Dal.Text = "01/01/" & Anno.Text
                Al.Text = "31/01/" & Anno.Text
            Case "Febbraio"
                Dal.Text = "01/02/" & Anno.Text
                ' February is the only month whose last day is not fixed in the code, so
                ' GiorniMese computes it from the month number and the year text.
                Al.Text = GiorniMese(2, Anno.Text) & "/02/" & Anno.Text
            Case "Marzo"
                Dal.Text = "01/03/" & Anno.Text
                Al.Text = "31/03/" & Anno.Text
            Case "Aprile"
                Dal.Text = "01/04/" & Anno.Text
                Al.Text = "30/04/" & Anno.Text
            Case "Maggio"
                Dal.Text = "01/05/" & Anno.Text
                Al.Text = "31/05/" & Anno.Text
            Case "Giugno"
                Dal.Text = "01/06/" & Anno.Text
                Al.Text = "30/06/" & Anno.Text
            Case "Luglio"
                Dal.Text = "01/07/" & Anno.Text
                Al.Text = "31/07/" & Anno.Text
            Case "Agosto"
                Dal.Text = "01/08/" & Anno.Text
                Al.Text = "31/08/" & Anno.Text
            Case "Settembre"
                Dal.Text = "01/09/" & Anno.Text
                Al.Text = "30/09/" & Anno.Text
            Case "Ottobre"
                Dal.Text = "01/10/" & Anno.Text
                Al.Text = "31/10/" & Anno.Text
            Case "Novembre"
                Dal.Text = "01/11/" & Anno.Text
                Al.Text = "30/11/" & Anno.Text
            Case "Dicembre"
                Dal.Text = "01/12/" & Anno.Text
                Al.Text = "31/12/" & Anno.Text
            ' An empty month means the whole year, for example Dal becomes 01/01/ and Al becomes
            ' 31/12/, each followed by the year.
            Case ""
                If Anno.Text <> "" Then
                    Dal.Text = "01/01/" & Anno.Text
                    Al.Text = "31/12/" & Anno.Text
                Else
                    Dal.Text = ""
                    Al.Text = ""
                End If
        End Select
        ' Runs once for every handled month, after both ends of the range are written.
        Aggiorna()
    End Sub

    Private Sub MeseCorrente_Click(sender As System.Object, e As System.EventArgs) Handles MeseCorrente.Click
        ' Now.Month is not zero-padded here, so month 3 gives "01/3/" followed by the year, unlike
        ' the two-digit months built from the month combo.
        Dal.Text = "01/" & Now.Month & "/" & Now.Year
        Al.Text = GiorniMese(Now.Month, Now.Year) & "/" & Now.Month & "/" & Now.Year
        ' Mese and Anno are set after Dal and Al, so the combos show the period just computed.
        ' Aggiorna then refreshes with these dates.
        Mese.Text = ConvertiMeseInStringa(Now.Month)
        Anno.Text = Now.Year
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Clicking the placeholder hides it and moves focus to its text box. The same pattern repeats
    ''' for every search field below.
    ''' </summary>
    Private Sub LabelCampo1_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo1.Click
        LabelCampo1.Visible = False
        Campo1.Focus()
    End Sub

    Private Sub Campo1_GotFocus(sender As System.Object, e As System.EventArgs) Handles Campo1.GotFocus
        LabelCampo1.Visible = False
        ' Selecting all existing text on entry lets the next typed or set value replace the filter
        ' instead of appending to it.
        If Campo1.Text <> "" Then Campo1.SelectAll()
    End Sub

    ''' <summary>
    ''' Leaving the box shows the placeholder again only when the box is empty.
    ''' </summary>
    Private Sub Campo1_LostFocus(sender As System.Object, e As System.EventArgs) Handles Campo1.LostFocus
        If Campo1.Text = "" Then
            LabelCampo1.Visible = True
        Else : LabelCampo1.Visible = False
        End If
    End Sub

    Private Sub Campo1_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo1.TextChanged
        ' Also covers text set from code. Clearing an unfocused box shows the placeholder, while
        ' any non-empty text, or an empty focused box, hides it.
        If Campo1.Text = "" And Not Campo1.Focused Then
            LabelCampo1.Visible = True
        Else : LabelCampo1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for Campo2, identical to Campo1.
    ''' </summary>
    Private Sub LabelCampo2_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo2.Click
        LabelCampo2.Visible = False
        Campo2.Focus()
    End Sub

    Private Sub Campo2_GotFocus(sender As System.Object, e As System.EventArgs) Handles Campo2.GotFocus
        LabelCampo2.Visible = False
        If Campo2.Text <> "" Then Campo2.SelectAll()
    End Sub

    Private Sub Campo2_LostFocus(sender As System.Object, e As System.EventArgs) Handles Campo2.LostFocus
        If Campo2.Text = "" Then
            LabelCampo2.Visible = True
        Else : LabelCampo2.Visible = False
        End If
    End Sub

    Private Sub Campo2_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo2.TextChanged
        If Campo2.Text = "" And Not Campo2.Focused Then
            LabelCampo2.Visible = True
        Else : LabelCampo2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for Campo3, identical to Campo1.
    ''' </summary>
    Private Sub LabelCampo3_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo3.Click
        LabelCampo3.Visible = False
        Campo3.Focus()
    End Sub

    Private Sub Campo3_GotFocus(sender As System.Object, e As System.EventArgs) Handles Campo3.GotFocus
        LabelCampo3.Visible = False
        If Campo3.Text <> "" Then Campo3.SelectAll()
    End Sub

    Private Sub Campo3_LostFocus(sender As System.Object, e As System.EventArgs) Handles Campo3.LostFocus
        If Campo3.Text = "" Then
            LabelCampo3.Visible = True
        Else : LabelCampo3.Visible = False
        End If
    End Sub

    Private Sub Campo3_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo3.TextChanged
        If Campo3.Text = "" And Not Campo3.Focused Then
            LabelCampo3.Visible = True
        Else : LabelCampo3.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for Campo4, identical to Campo1.
    ''' </summary>
    Private Sub LabelCampo4_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo4.Click
        LabelCampo4.Visible = False
        Campo4.Focus()
    End Sub

    Private Sub Campo4_GotFocus(sender As System.Object, e As System.EventArgs) Handles Campo4.GotFocus
        LabelCampo4.Visible = False
        If Campo4.Text <> "" Then Campo4.SelectAll()
    End Sub

    Private Sub Campo4_LostFocus(sender As System.Object, e As System.EventArgs) Handles Campo4.LostFocus
        If Campo4.Text = "" Then
            LabelCampo4.Visible = True
        Else : LabelCampo4.Visible = False
        End If
    End Sub

    Private Sub Campo4_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo4.TextChanged
        If Campo4.Text = "" And Not Campo4.Focused Then
            LabelCampo4.Visible = True
        Else : LabelCampo4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for Campo5, identical to Campo1.
    ''' </summary>
    Private Sub LabelCampo5_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo5.Click
        LabelCampo5.Visible = False
        Campo5.Focus()
    End Sub

    Private Sub Campo5_GotFocus(sender As System.Object, e As System.EventArgs) Handles Campo5.GotFocus
        LabelCampo5.Visible = False
        If Campo5.Text <> "" Then Campo5.SelectAll()
    End Sub

    Private Sub Campo5_LostFocus(sender As System.Object, e As System.EventArgs) Handles Campo5.LostFocus
        If Campo5.Text = "" Then
            LabelCampo5.Visible = True
        Else : LabelCampo5.Visible = False
        End If
    End Sub

    Private Sub Campo5_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo5.TextChanged
        If Campo5.Text = "" And Not Campo5.Focused Then
            LabelCampo5.Visible = True
        Else : LabelCampo5.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for the code filter, following the Campo1 pattern with LabelCodice over
    ''' CodiceAnagrafica.
    ''' </summary>
    Private Sub LabelCodice_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceAnagrafica.Focus()
    End Sub

    Private Sub CodiceAnagrafica_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodice.Visible = False
        If CodiceAnagrafica.Text <> "" Then CodiceAnagrafica.SelectAll()
    End Sub

    Private Sub CodiceAnagrafica_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then
            LabelCodice.Visible = True
        Else : LabelCodice.Visible = False
        End If
    End Sub

    Private Sub CodiceAnagrafica_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        If CodiceAnagrafica.Text = "" And Not CodiceAnagrafica.Focused Then
            LabelCodice.Visible = True
        Else : LabelCodice.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for the company name filter, following the Campo1 pattern.
    ''' </summary>
    Private Sub LabelRagioneSociale_Click(sender As System.Object, e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then RagioneSociale.SelectAll()
    End Sub

    Private Sub RagioneSociale_LostFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else : LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub RagioneSociale_TextChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And Not RagioneSociale.Focused Then
            LabelRagioneSociale.Visible = True
        Else : LabelRagioneSociale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for the VAT number filter, following the Campo1 pattern.
    ''' </summary>
    Private Sub LabelPartitaIva_Click(sender As System.Object, e As System.EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub

    Private Sub PartitaIva_GotFocus(sender As System.Object, e As System.EventArgs) Handles PartitaIva.GotFocus
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then PartitaIva.SelectAll()
    End Sub

    Private Sub PartitaIva_LostFocus(sender As System.Object, e As System.EventArgs) Handles PartitaIva.LostFocus
        If PartitaIva.Text = "" Then
            LabelPartitaIva.Visible = True
        Else : LabelPartitaIva.Visible = False
        End If
    End Sub

    Private Sub PartitaIva_TextChanged(sender As System.Object, e As System.EventArgs) Handles PartitaIva.TextChanged
        If PartitaIva.Text = "" And Not PartitaIva.Focused Then
            LabelPartitaIva.Visible = True
        Else : LabelPartitaIva.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Placeholder handling for the tax code filter, following the Campo1 pattern.
    ''' </summary>
    Private Sub LabelCodiceFiscale_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodiceFiscale.Click
        LabelCodiceFiscale.Visible = False
        CodiceFiscale.Focus()
    End Sub

    Private Sub CodiceFiscale_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.GotFocus
        LabelCodiceFiscale.Visible = False
        If CodiceFiscale.Text <> "" Then CodiceFiscale.SelectAll()
    End Sub

    Private Sub CodiceFiscale_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.LostFocus
        If CodiceFiscale.Text = "" Then
            LabelCodiceFiscale.Visible = True
        Else : LabelCodiceFiscale.Visible = False
        End If
    End Sub

    Private Sub CodiceFiscale_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.TextChanged
        If CodiceFiscale.Text = "" And Not CodiceFiscale.Focused Then
            LabelCodiceFiscale.Visible = True
        Else : LabelCodiceFiscale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Marking every KeyPress as handled discards each typed character, so Campo1 to Campo5 receive
    ''' text only from code. The boxes can still take focus and select their text.
    ''' </summary>
    Private Sub Campo1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo1.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo2.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo3_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo3.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo4_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo4.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo5_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Campo5.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Shows the totals that fit the current view and sets their X position as Me.Width - 1280 + a
    ''' column offset, so they follow the grid columns as the form widens. At width 1400, offset 229
    ''' gives 349. The three keyword checks are not exclusive, so a view text with more than one
    ''' keyword gets the settings of the last matching block.
    ''' </summary>
    Public Sub PosizionaTotali()
        If TipoVisualizzazione.Text.Contains("Documenti") Then
            TotaleQuantitaArticoliUscita.Visible = False
            TotaleImponibileUscita.Visible = True
            TotaleIvaUscita.Visible = True
            TotaleUscita.Visible = True
            ' The withholding totals appear only when EsistenzaDocumentiConRitenutaTMP is set, and
            ' this flag also selects which set of offsets is used below.
            TotaleRitenutaUscita.Visible = EsistenzaDocumentiConRitenutaTMP
            If EsistenzaDocumentiConRitenutaTMP Then
                ' First requires the grid to contain a VScrollBar child control. Its visibility
                ' decides whether the totals shift right to fill the space a hidden scrollbar
                ' leaves.
                If GrigliaUscita.Controls.OfType(Of VScrollBar).First.Visible Then
                    TotaleImponibileUscita.Location = New Point(Me.Width - 1280 + 229, 10)
                    TotaleIvaUscita.Location = New Point(Me.Width - 1280 + 329, 10)
                    TotaleUscita.Location = New Point(Me.Width - 1280 + 400, 10)
                    TotaleRitenutaUscita.Location = New Point(Me.Width - 1280 + 501, 10)
                Else
                    ' With no visible scrollbar every total moves 13 pixels right. At width 1280,
                    ' Imponibile goes from 229 to 242.
                    TotaleImponibileUscita.Location = New Point(Me.Width - 1280 + 229 + 13, 10)
                    TotaleIvaUscita.Location = New Point(Me.Width - 1280 + 329 + 13, 10)
                    TotaleUscita.Location = New Point(Me.Width - 1280 + 400 + 13, 10)
                    TotaleRitenutaUscita.Location = New Point(Me.Width - 1280 + 501 + 13, 10)
                End If
            Else
                If GrigliaUscita.Controls.OfType(Of VScrollBar).First.Visible Then
                    ' Without the withholding column the totals shift a further 62 pixels right,
                    ' or 75 when the scrollbar is also hidden. At width 1280 that puts Imponibile,
                    ' Iva and Totale at 304, 404 and 475.
                    TotaleImponibileUscita.Location = New Point(Me.Width - 1280 + 229 + 62, 10)
                    TotaleIvaUscita.Location = New Point(Me.Width - 1280 + 329 + 62, 10)
                    TotaleUscita.Location = New Point(Me.Width - 1280 + 400 + 62, 10)
                Else
                    TotaleImponibileUscita.Location = New Point(Me.Width - 1280 + 229 + 75, 10)
                    TotaleIvaUscita.Location = New Point(Me.Width - 1280 + 329 + 75, 10)
                    TotaleUscita.Location = New Point(Me.Width - 1280 + 400 + 75, 10)
                End If
            End If


            ' Same visibility and placement rules for the incoming grid, read from that grid's own
            ' scrollbar.
            TotaleQuantitaArticoliIngresso.Visible = False
            TotaleImponibileIngresso.Visible = True
            TotaleIvaIngresso.Visible = True
            TotaleIngresso.Visible = True
            TotaleRitenutaIngresso.Visible = EsistenzaDocumentiConRitenutaTMP
            If EsistenzaDocumentiConRitenutaTMP Then
                If GrigliaIngresso.Controls.OfType(Of VScrollBar).First.Visible Then
                    TotaleImponibileIngresso.Location = New Point(Me.Width - 1280 + 229, 10)
                    TotaleIvaIngresso.Location = New Point(Me.Width - 1280 + 329, 10)
                    TotaleIngresso.Location = New Point(Me.Width - 1280 + 400, 10)
                    TotaleRitenutaIngresso.Location = New Point(Me.Width - 1280 + 501, 10)
                Else
                    TotaleImponibileIngresso.Location = New Point(Me.Width - 1280 + 229 + 13, 10)
                    TotaleIvaIngresso.Location = New Point(Me.Width - 1280 + 329 + 13, 10)
                    TotaleIngresso.Location = New Point(Me.Width - 1280 + 400 + 13, 10)
                    TotaleRitenutaIngresso.Location = New Point(Me.Width - 1280 + 501 + 13, 10)
                End If
            Else
                If GrigliaIngresso.Controls.OfType(Of VScrollBar).First.Visible Then
                    TotaleImponibileIngresso.Location = New Point(Me.Width - 1280 + 229 + 62, 10)
                    TotaleIvaIngresso.Location = New Point(Me.Width - 1280 + 329 + 62, 10)
                    TotaleIngresso.Location = New Point(Me.Width - 1280 + 400 + 62, 10)
                Else
                    TotaleImponibileIngresso.Location = New Point(Me.Width - 1280 + 229 + 75, 10)
                    TotaleIvaIngresso.Location = New Point(Me.Width - 1280 + 329 + 75, 10)
                    TotaleIngresso.Location = New Point(Me.Width - 1280 + 400 + 75, 10)
                End If
            End If
        End If

        ' The VAT view always uses the +75 offsets and never reads either grid's scrollbar, and
        ' both withholding totals stay hidden.
        If TipoVisualizzazione.Text.Contains("Iva") Then

            TotaleQuantitaArticoliUscita.Visible = False
            TotaleImponibileUscita.Visible = True
            TotaleIvaUscita.Visible = True
            TotaleUscita.Visible = True
            TotaleRitenutaUscita.Visible = False
            TotaleImponibileUscita.Location = New Point(Me.Width - 1280 + 229 + 75, 10)
            TotaleIvaUscita.Location = New Point(Me.Width - 1280 + 329 + 75, 10)
            TotaleUscita.Location = New Point(Me.Width - 1280 + 400 + 75, 10)

            TotaleQuantitaArticoliIngresso.Visible = False
            TotaleImponibileIngresso.Visible = True
            TotaleIvaIngresso.Visible = True
            TotaleIngresso.Visible = True
            TotaleRitenutaIngresso.Visible = False
            TotaleImponibileIngresso.Location = New Point(Me.Width - 1280 + 229 + 75, 10)
            TotaleIvaIngresso.Location = New Point(Me.Width - 1280 + 329 + 75, 10)
            TotaleIngresso.Location = New Point(Me.Width - 1280 + 400 + 75, 10)

        End If

        ' The items view shows quantity and taxable totals and hides VAT, grand total and
        ' withholding.
        If TipoVisualizzazione.Text.Contains("Articoli") Then
            TotaleQuantitaArticoliUscita.Visible = True
            TotaleImponibileUscita.Visible = True
            TotaleIvaUscita.Visible = False
            TotaleUscita.Visible = False
            TotaleRitenutaUscita.Visible = False
            If GrigliaUscita.Controls.OfType(Of VScrollBar).First.Visible Then
                ' Quantity sits at offset 318 and taxable at 400, plus 62 with a visible
                ' scrollbar. At width 1280 that is 380 and 462, or 393 and 475 when the scrollbar
                ' is hidden.
                TotaleQuantitaArticoliUscita.Location = New Point(Me.Width - 1280 + 318 + 62, 10)
                TotaleImponibileUscita.Location = New Point(Me.Width - 1280 + 400 + 62, 10)
            Else
                TotaleQuantitaArticoliUscita.Location = New Point(Me.Width - 1280 + 318 + 75, 10)
                TotaleImponibileUscita.Location = New Point(Me.Width - 1280 + 400 + 75, 10)
            End If

            ' Same item layout for the incoming grid, based on its own scrollbar.
            TotaleQuantitaArticoliIngresso.Visible = True
            TotaleImponibileIngresso.Visible = True
            TotaleIvaIngresso.Visible = False
            TotaleIngresso.Visible = False
            TotaleRitenutaIngresso.Visible = False
            If GrigliaIngresso.Controls.OfType(Of VScrollBar).First.Visible Then
                TotaleQuantitaArticoliIngresso.Location = New Point(Me.Width - 1280 + 318 + 62, 10)
                TotaleImponibileIngresso.Location = New Point(Me.Width - 1280 + 400 + 62, 10)
            Else
                TotaleQuantitaArticoliIngresso.Location = New Point(Me.Width - 1280 + 318 + 75, 10)
                TotaleImponibileIngresso.Location = New Point(Me.Width - 1280 + 400 + 75, 10)
            End If

        End If

    End Sub

    ''' <summary>
    ''' The timer acts once: it places the totals, then stops itself until the next tab selection
    ''' restarts it.
    ''' </summary>
    Private Sub TimerTotali_Tick(sender As System.Object, e As System.EventArgs) Handles TimerTotali.Tick
        PosizionaTotali()
        TimerTotali.Stop()
    End Sub

    ''' <summary>
    ''' Starting the timer instead of calling PosizionaTotali here computes the positions after the
    ''' Selected event has returned.
    ''' </summary>
    Private Sub TabControl1_Selected(sender As System.Object, e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
        TimerTotali.Start()
    End Sub

    ''' <summary>
    ''' One-shot finish of a print job. It opens the preview without blocking, restores the cursor,
    ''' closes ConnessioneDBL and resets the progress bar.
    ''' </summary>
    Private Sub TimerStampa_Tick(sender As Object, e As EventArgs) Handles TimerStampa.Tick
        F_AnteprimaDiStampa.Show()
        Me.Cursor = Cursors.Default
        ConnessioneDBL.Close()
        ProgressBarMenu.Value = 0
        TimerStampa.Stop()
        TimerStampa.Enabled = False
    End Sub

    ''' <summary>
    ''' A change of document reference only needs a refresh with the existing filters.
    ''' </summary>
    Private Sub ComboRiferimentoDocumento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboRiferimentoDocumento.SelectedIndexChanged
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Reloads both document lists for the new view type and then refreshes once.
    ''' </summary>
    Private Sub TipoVisualizzazione_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles TipoVisualizzazione.SelectedIndexChanged
        ' NonEseguireAggiorna stays raised across both reloads, while each NonFareSelectChange
        ' flag is raised only around its own list. Any handler that checks them during the reload
        ' can tell the change comes from here.
        NonEseguireAggiorna = True
        NonFareSelectChangeCodiceDocumentoUscita = True
        CaricaDocumentiUscita()
        NonFareSelectChangeCodiceDocumentoUscita = False
        NonFareSelectChangeCodiceDocumentoIngresso = True
        CaricaDocumentiIngresso()
        NonFareSelectChangeCodiceDocumentoIngresso = False
        NonEseguireAggiorna = False
        ' Aggiorna is called only after every flag has been lowered, so this single refresh sees
        ' both lists fully loaded.
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Placeholder handling for the first registry search box. Clicking the label hides it and
    ''' focuses the box.
    ''' </summary>
    Private Sub LabelCampo1Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo1Anagrafiche.Click
        LabelCampo1Anagrafiche.Visible = False
        Campo1Anagrafiche.Focus()

    End Sub

    ''' <summary>
    ''' The first registry box shows its placeholder again only when it is left empty.
    ''' </summary>
    Private Sub Campo1Anagrafiche_LostFocus(sender As System.Object, e As System.EventArgs) Handles Campo1Anagrafiche.LostFocus
        If Campo1Anagrafiche.Text = "" Then
            LabelCampo1Anagrafiche.Visible = True
        Else : LabelCampo1Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Text set from code also updates the placeholder. An empty unfocused box shows it, and
    ''' anything else hides it.
    ''' </summary>
    Private Sub Campo1Anagrafiche_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo1Anagrafiche.TextChanged
        If Campo1Anagrafiche.Text = "" And Not Campo1Anagrafiche.Focused Then
            LabelCampo1Anagrafiche.Visible = True
        Else : LabelCampo1Anagrafiche.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Placeholder handling for the second registry search box, following the same pattern.
    ''' </summary>
    Private Sub LabelCampo2Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo2Anagrafiche.Click
        LabelCampo2Anagrafiche.Visible = False
        Campo2Anagrafiche.Focus()

    End Sub

    ''' <summary>
    ''' The second registry box shows its placeholder again only when it is left empty.
    ''' </summary>
    Private Sub Campo2Anagrafiche_LostFocus(sender As System.Object, e As System.EventArgs) Handles Campo2Anagrafiche.LostFocus
        If Campo2Anagrafiche.Text = "" Then
            LabelCampo2Anagrafiche.Visible = True
        Else : LabelCampo2Anagrafiche.Visible = False
        End If

    End Sub

End Class
