' Handles the events of a form that filters documents and collects them for grouping. Each
' destination field and Causale has a placeholder label over it. The label hides when the field
' gets focus and shows again when the field is empty and unfocused. Typing, list selection, resets
' and date presets all end in AggiornaGriglia, which refreshes the search grid. Tipologia switches
' the layout between documents and interventions. Rows can be copied in bulk to
' GrigliaDocumentiDaRaggruppare, and a customer can be picked through a modal search form that
' exchanges its input and result through shared g_ variables.
Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub ComuneDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuneDestinazione.TextChanged
        ' The label returns only when the field is empty and has no focus. A cleared field the
        ' user is typing in stays bare, while clearing it from code, as ResetDestinazione does,
        ' brings the placeholder back.
        If ComuneDestinazione.Text = "" And ComuneDestinazione.Focused = False Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Clicking the placeholder hides it and moves focus to the field beneath it, which then raises
    ''' that field's GotFocus handler.
    ''' </summary>
    Private Sub LabelProvinciaDestinazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelProvinciaDestinazione.Click
        LabelProvinciaDestinazione.Visible = False
        ProvinciaDestinazione.Focus()
    End Sub

    Private Sub ProvinciaDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProvinciaDestinazione.GotFocus
        LabelProvinciaDestinazione.Visible = False
        ' Selecting the existing text lets the next keystroke replace it. An empty field has
        ' nothing to select.
        If ProvinciaDestinazione.Text <> "" Then
            ProvinciaDestinazione.SelectAll()
        End If
    End Sub

    Private Sub ProvinciaDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProvinciaDestinazione.LostFocus
        ' On leaving the field, the placeholder returns only if nothing was typed.
        If ProvinciaDestinazione.Text = "" Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    Private Sub ProvinciaDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ProvinciaDestinazione.TextChanged
        If ProvinciaDestinazione.Text = "" And ProvinciaDestinazione.Focused = False Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Stato, Telefono and Causale below use the same four-handler placeholder pattern as the
    ''' province field.
    ''' </summary>
    Private Sub LabelStatoDestinazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelStatoDestinazione.Click
        LabelStatoDestinazione.Visible = False
        StatoDestinazione.Focus()
    End Sub

    Private Sub StatoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.GotFocus
        LabelStatoDestinazione.Visible = False
        If StatoDestinazione.Text <> "" Then
            StatoDestinazione.SelectAll()
        End If
    End Sub

    Private Sub StatoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.LostFocus
        If StatoDestinazione.Text = "" Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub

    Private Sub StatoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles StatoDestinazione.TextChanged
        If StatoDestinazione.Text = "" And StatoDestinazione.Focused = False Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelTelefonoDestinazione_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTelefonoDestinazione.Click
        LabelTelefonoDestinazione.Visible = False
        TelefonoDestinazione.Focus()
    End Sub

    Private Sub TelefonoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.GotFocus
        LabelTelefonoDestinazione.Visible = False
        If TelefonoDestinazione.Text <> "" Then
            TelefonoDestinazione.SelectAll()
        End If
    End Sub

    Private Sub TelefonoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.LostFocus
        If TelefonoDestinazione.Text = "" Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub

    Private Sub TelefonoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TelefonoDestinazione.TextChanged
        If TelefonoDestinazione.Text = "" And TelefonoDestinazione.Focused = False Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelCausale_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelCausale.Click
        LabelCausale.Visible = False
        Causale.Focus()
    End Sub

    Private Sub Causale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Causale.GotFocus
        LabelCausale.Visible = False
        If Causale.Text <> "" Then
            Causale.SelectAll()
        End If
    End Sub

    Private Sub Causale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Causale.LostFocus
        If Causale.Text = "" Then
            LabelCausale.Visible = True
        Else
            LabelCausale.Visible = False
        End If
    End Sub

    Private Sub Causale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Causale.TextChanged
        If Causale.Text = "" And Causale.Focused = False Then
            LabelCausale.Visible = True
        Else
            LabelCausale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Causale refreshes the grid on both key release and list selection, because picking an item
    ''' with the mouse raises no KeyUp.
    ''' </summary>
    Private Sub Causale_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Causale.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub Causale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Causale.SelectedIndexChanged
        AggiornaGriglia()
    End Sub

    Private Sub ResetDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetDestinazione.Click
        ' Each assignment raises that field's TextChanged, so the placeholders of unfocused fields
        ' reappear. The grid is then refreshed once, after all filters are empty.
        RagioneSocialeDestinazione.Text = ""
        IndirizzoDestinazione.Text = ""
        CapDestinazione.Text = ""
        ComuneDestinazione.Text = ""
        ProvinciaDestinazione.Text = ""
        StatoDestinazione.Text = ""
        TelefonoDestinazione.Text = ""
        Causale.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' The destination fields refresh the grid on every key release, so the filter follows each
    ''' keystroke with a full refresh.
    ''' </summary>
    Private Sub RagioneSocialeDestinazione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RagioneSocialeDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub IndirizzoDestinazione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles IndirizzoDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub CapDestinazione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CapDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub ComuneDestinazione_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComuneDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub ProvinciaDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ProvinciaDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub StatoDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles StatoDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub TelefonoDestinazione_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TelefonoDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub CaricaSoloPagamentiConfigurati_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CaricaSoloPagamentiConfigurati.MouseUp
        ' Both payment lists are emptied before CaricaPagamenti runs, so neither keeps entries
        ' from the previous load.
        Pagamento.Items.Clear()
        CodicePagamento.Items.Clear()
        CaricaPagamenti()
    End Sub

    Private Sub Tipologia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tipologia.SelectedIndexChanged
        ' The flag lets code elsewhere change Tipologia without reloading the lists and the grid.
        If NonEffettuareSelectedIndexChangedTipologia = True Then Exit Sub

        ImpostaDocumentiInterventi()
    End Sub

    ''' <summary>
    ''' Chooses the list contents and layout from Tipologia's text. Any text other than the two
    ''' cases only updates Label2 and refreshes the grid.
    ''' </summary>
    Sub ImpostaDocumentiInterventi()
        Label2.Text = Tipologia.Text + " ..."

        Select Case Tipologia.Text
            Case "Documenti"

                Label4.Text = "Documenti"
                CaricaDocumenti()
                CambiaOrdinamento.Location = New System.Drawing.Point(354, 26)
                GroupBox8.Visible = True
                GroupBoxAgente.Visible = True
                GroupBox10.Location = New System.Drawing.Point(4, 538)

            Case "Interventi"

                Label4.Text = "Tipo Intervento"

                ' Doc and CodiceDocumentoPartenza are filled in step: index 0 pairs "INT" with
                ' "Interventi" and index 1 pairs "RIP" with "Riparazioni". Both then start on the
                ' first pair.
                Doc.Items.Clear()
                CodiceDocumentoPartenza.Items.Clear()

                CodiceDocumentoPartenza.Items.Add("INT")
                CodiceDocumentoPartenza.Items.Add("RIP")
                Doc.Items.Add("Interventi")
                Doc.Items.Add("Riparazioni")

                CodiceDocumentoPartenza.Text = "INT"
                Doc.Text = "Interventi"

                GroupBox8.Visible = False
                GroupBoxAgente.Visible = False
                CambiaOrdinamento.Location = New System.Drawing.Point(304, 26)
                ' GroupBox10 moves into the place left by the hidden GroupBox8. The Documenti
                ' branch puts it back at its own position below.
                GroupBox10.Location = GroupBox8.Location

        End Select
        ' The grid is refreshed after either branch, so the new list contents take effect at once.
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Only checking the box sets dates; unchecking leaves Dal and Al as they are.
    ''' </summary>
    Private Sub ProponiMesePrecedente_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ProponiMesePrecedente.MouseUp
        If ProponiMesePrecedente.Checked = True Then
            ' Al becomes the day before the first of the current month. Any day in March gives the
            ' last day of February, and any day in January gives the last day of December of the
            ' previous year. The built string puts the day first, so DateValue must parse it as
            ' day/month/year.
            Al.Text = DateAdd(DateInterval.Day, -1, DateValue("01/" & Now.Month & "/" & Now.Year))
            ' Dal is the first of the month and year taken from Al, so the pair covers exactly the
            ' previous month.
            Dal.Text = "01/" & DateValue(Al.Text).Month & "/" & DateValue(Al.Text).Year
            AggiornaGriglia()
        End If
    End Sub

    ''' <summary>
    ''' Copies every row of GrigliaDocumenti into GrigliaDocumentiDaRaggruppare unless
    ''' DocumentoGiaInserito reports its index as already present. Source columns 0, 2, 3, 4, 5, 6,
    ''' 9 and 12 go to target columns 0 to 6 and 8. Target column 7 is left untouched.
    ''' </summary>
    Private Sub LabelInserisciTutti_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LabelInserisciTutti.LinkClicked

        Dim CodiceDocumento As String
        Dim NumeroDocumento As String
        Dim DataDocumento As String
        Dim AnnoDocumento As String
        Dim ImportoDocumentoTMP As String

        Dim RagioneSociale As String
        Dim Causale As String

        For riga = 0 To GrigliaDocumenti.RowCount - 1
            ' IndiceTMP is not declared here and is shared with the rest of the form. Val turns a
            ' non-numeric index cell into 0.
            IndiceTMP = Val(GrigliaDocumenti.Rows(riga).Cells(0).FormattedValue)
            CodiceDocumento = GrigliaDocumenti.Rows(riga).Cells(2).FormattedValue
            RagioneSociale = GrigliaDocumenti.Rows(riga).Cells(3).FormattedValue
            NumeroDocumento = GrigliaDocumenti.Rows(riga).Cells(4).FormattedValue
            AnnoDocumento = GrigliaDocumenti.Rows(riga).Cells(5).FormattedValue
            ' The date cell is parsed and rewritten in short-date form, so a cell that cannot be
            ' parsed as a date raises an error partway through the loop.
            DataDocumento = FormatDateTime(DateValue(GrigliaDocumenti.Rows(riga).Cells(6).FormattedValue), DateFormat.ShortDate)
            ImportoDocumentoTMP = GrigliaDocumenti.Rows(riga).Cells(9).FormattedValue
            Causale = GrigliaDocumenti.Rows(riga).Cells(12).FormattedValue

            If DocumentoGiaInserito(IndiceTMP) = False Then
                ' One empty row is appended and then filled through RowCount - 1, the row just
                ' added.
                GrigliaDocumentiDaRaggruppare.Rows.Add(1)
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(0).Value = IndiceTMP 'Indice
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(1).Value = CodiceDocumento
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(2).Value = RagioneSociale
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(3).Value = NumeroDocumento
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(4).Value = AnnoDocumento
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(5).Value = DataDocumento
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(6).Value = ImportoDocumentoTMP ' Importo Totale Documento 
                GrigliaDocumentiDaRaggruppare.Rows(GrigliaDocumentiDaRaggruppare.RowCount - 1).Cells(8).Value = Causale
            End If
        Next

    End Sub

    Private Sub CercaAnagrafica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CercaAnagrafica.Click
        ' The shared result variables are reset first, so a stale index from an earlier search
        ' cannot look like a new choice.
        g_IndiceRicercato = 0
        g_Descrizione1Ricercata = ""
        g_Descrizione2Ricercata = ""
        g_Descrizione3Ricercata = ""
        g_Descrizione4Ricercata = ""

        ' The default instance is disposed so that ShowDialog opens a fresh search form rather
        ' than reusing an old one.
        F_CercaInGriglia.Dispose()

        ' The search form reads what to search and the starting text from these globals. The text
        ' is cleared after the dialog closes, so later searches do not inherit it.
        g_CosaCercareInGriglia_FormCercaInGriglia = "Anagrafiche"
        g_StringaDaCercareInGriglia_FormCercaInGriglia = Me.RagioneSociale.Text
        F_CercaInGriglia.ShowDialog()
        g_StringaDaCercareInGriglia_FormCercaInGriglia = ""

        ' A nonzero index means a customer was chosen. The customer fields are cleared before
        ' loading, so no values from the previous customer remain.
        If g_IndiceRicercato <> 0 Then
            PulisciCampiAnagrafica()
            IndiceAnagrafica.Text = g_IndiceRicercato
            CaricaDatiAnagrafica("Indice")
        End If
    End Sub

    Private Sub GrigliaDocumentiDaRaggruppare_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrigliaDocumentiDaRaggruppare.MouseUp
        ' The to-group grid never keeps a selection. It is cleared on mouse release and on every
        ' selection change.
        GrigliaDocumentiDaRaggruppare.ClearSelection()
    End Sub

    Private Sub GrigliaDocumentiDaRaggruppare_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaDocumentiDaRaggruppare.SelectionChanged
        GrigliaDocumentiDaRaggruppare.ClearSelection()
    End Sub

End Class
