' Keeps the article form's prices, article-type controls and serial-number list consistent while
' the user edits them. Each of the five sale prices, like the purchase price, has a net box and a
' VAT-inclusive box. Key presses there turn '.' into ',', and each KeyUp in either box reruns that
' price's calculation. The direction of that calculation comes from which 'Predefinito' option is
' checked, not from the box being typed in. The article/composite radio buttons and the
' KIT/production sub-type flow through ColoraTipologiaArticolo and AbilitaArticoloComposto, which
' lock or free controls depending on whether Indice holds a nonzero value. Available serials are
' read from TabellaRighe over the shared ConnessioneDB into a one-column grid.
Imports MySql.Data.MySqlClient
Partial Public Class F_SchedaArticolo
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Syncs the net and VAT-inclusive fields of sale price 1. The rate is the value
    ''' TrovaValoreCodiceIva returns for CodiceIva.Text, used as a percentage, and results are
    ''' rounded by FormatNumber to g_DecimaliPrezzo decimals. If neither option is checked, neither
    ''' field is touched.
    ''' </summary>
    Public Sub CalcolaPrezzoVendita1()
        Dim Moltiplicatore As Double

        If PredefinitoVendita1.Checked Then
            ' Gross = net + net / 100 * rate. Example with rate 22 and net 100: 100 + 1 * 22 =
            ' 122.
            PrezzoVendita1IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoVendita1.Text) + (ConvertiInNumero(PrezzoVendita1.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text)), g_DecimaliPrezzo)
            ' A computed zero leaves the gross field blank rather than showing a formatted zero.
            If ConvertiInNumero(PrezzoVendita1IvaInclusa.Text) = 0 Then PrezzoVendita1IvaInclusa.Text = ""
        End If

        ' Reverse direction: the gross field is the source and the net field is overwritten. The
        ' two blocks are independent Ifs, so if both options were checked the second would
        ' recompute the net from the gross just written.
        If PredefinitoVendita1Ivato.Checked Then
            Moltiplicatore = 1 + (TrovaValoreCodiceIva(CodiceIva.Text) / 100)
            ' Net = gross / (1 + rate / 100). Example with rate 22: 122 / 1.22 = 100, while a
            ' gross of 100 gives 81.967..., shown as 81.97 with 2 decimals.
            PrezzoVendita1.Text = FormatNumber(ConvertiInNumero(PrezzoVendita1IvaInclusa.Text) / Moltiplicatore, g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita1.Text) = 0 Then PrezzoVendita1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same two-way calculation as price 1, applied to the price-2 fields and their own Predefinito
    ''' options. All five prices share the single CodiceIva rate.
    ''' </summary>
    Public Sub CalcolaPrezzoVendita2()
        Dim Moltiplicatore As Double

        If PredefinitoVendita2.Checked Then
            PrezzoVendita2IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoVendita2.Text) + (ConvertiInNumero(PrezzoVendita2.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text)), g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita2IvaInclusa.Text) = 0 Then PrezzoVendita2IvaInclusa.Text = ""
        End If

        If PredefinitoVendita2Ivato.Checked Then
            Moltiplicatore = 1 + (TrovaValoreCodiceIva(CodiceIva.Text) / 100)
            PrezzoVendita2.Text = FormatNumber(ConvertiInNumero(PrezzoVendita2IvaInclusa.Text) / Moltiplicatore, g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita2.Text) = 0 Then PrezzoVendita2.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same calculation for the price-3 fields.
    ''' </summary>
    Public Sub CalcolaPrezzoVendita3()
        Dim Moltiplicatore As Double

        If PredefinitoVendita3.Checked Then
            PrezzoVendita3IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoVendita3.Text) + (ConvertiInNumero(PrezzoVendita3.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text)), g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita3IvaInclusa.Text) = 0 Then PrezzoVendita3IvaInclusa.Text = ""
        End If

        If PredefinitoVendita3Ivato.Checked Then
            Moltiplicatore = 1 + (TrovaValoreCodiceIva(CodiceIva.Text) / 100)
            PrezzoVendita3.Text = FormatNumber(ConvertiInNumero(PrezzoVendita3IvaInclusa.Text) / Moltiplicatore, g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita3.Text) = 0 Then PrezzoVendita3.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same calculation for the price-4 fields.
    ''' </summary>
    Public Sub CalcolaPrezzoVendita4()
        Dim Moltiplicatore As Double

        If PredefinitoVendita4.Checked Then
            PrezzoVendita4IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoVendita4.Text) + (ConvertiInNumero(PrezzoVendita4.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text)), g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita4IvaInclusa.Text) = 0 Then PrezzoVendita4IvaInclusa.Text = ""
        End If

        If PredefinitoVendita4Ivato.Checked Then
            Moltiplicatore = 1 + (TrovaValoreCodiceIva(CodiceIva.Text) / 100)
            PrezzoVendita4.Text = FormatNumber(ConvertiInNumero(PrezzoVendita4IvaInclusa.Text) / Moltiplicatore, g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita4.Text) = 0 Then PrezzoVendita4.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same calculation for the price-5 fields.
    ''' </summary>
    Public Sub CalcolaPrezzoVendita5()
        Dim Moltiplicatore As Double

        If PredefinitoVendita5.Checked Then
            PrezzoVendita5IvaInclusa.Text = FormatNumber(ConvertiInNumero(PrezzoVendita5.Text) + (ConvertiInNumero(PrezzoVendita5.Text) / 100 * TrovaValoreCodiceIva(CodiceIva.Text)), g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita5IvaInclusa.Text) = 0 Then PrezzoVendita5IvaInclusa.Text = ""
        End If

        If PredefinitoVendita5Ivato.Checked Then
            Moltiplicatore = 1 + (TrovaValoreCodiceIva(CodiceIva.Text) / 100)
            PrezzoVendita5.Text = FormatNumber(ConvertiInNumero(PrezzoVendita5IvaInclusa.Text) / Moltiplicatore, g_DecimaliPrezzo)
            If ConvertiInNumero(PrezzoVendita5.Text) = 0 Then PrezzoVendita5.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' ASCII 46 is '.', so a typed dot is entered as ','. Only typed keys are changed, because just
    ''' KeyPress is handled; pasted text keeps its dots.
    ''' </summary>
    Private Sub PrezzoAcquistoIvaInclusa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoAcquistoIvaInclusa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    Private Sub PrezzoVendita1IvaInclusa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoVendita1IvaInclusa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    Private Sub PrezzoVendita2IvaInclusa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoVendita2IvaInclusa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    Private Sub PrezzoVendita3IvaInclusa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoVendita3IvaInclusa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    Private Sub PrezzoVendita4IvaInclusa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoVendita4IvaInclusa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    Private Sub PrezzoVendita5IvaInclusa_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoVendita5IvaInclusa.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    ''' <summary>
    ''' Every KeyUp recalculates the purchase pair, including keys that do not change the text, such
    ''' as arrows or Tab.
    ''' </summary>
    Private Sub PrezzoAcquisto_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoAcquisto.KeyUp
        CalcolaPrezzoAcquisto()
    End Sub

    ''' <summary>
    ''' If the VAT-inclusive option of price 1 is checked, this recalculation overwrites the very
    ''' net field being typed in, using the gross value.
    ''' </summary>
    Private Sub PrezzoVendita1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita1.KeyUp
        CalcolaPrezzoVendita1()
    End Sub

    Private Sub PrezzoVendita2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita2.KeyUp
        CalcolaPrezzoVendita2()
    End Sub

    Private Sub PrezzoVendita3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita3.KeyUp
        CalcolaPrezzoVendita3()
    End Sub

    Private Sub PrezzoVendita4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita4.KeyUp
        CalcolaPrezzoVendita4()
    End Sub

    Private Sub PrezzoVendita5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita5.KeyUp
        CalcolaPrezzoVendita5()
    End Sub

    Private Sub PrezzoAcquistoIvaInclusa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoAcquistoIvaInclusa.KeyUp
        CalcolaPrezzoAcquisto()
    End Sub

    ''' <summary>
    ''' Calls the same method as the net field's KeyUp. If the net option is checked, what is typed
    ''' here is replaced from the net value as soon as the key is released.
    ''' </summary>
    Private Sub PrezzoVendita1IvaInclusa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita1IvaInclusa.KeyUp
        CalcolaPrezzoVendita1()
    End Sub

    Private Sub PrezzoVendita2IvaInclusa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita2IvaInclusa.KeyUp
        CalcolaPrezzoVendita2()
    End Sub

    Private Sub PrezzoVendita3IvaInclusa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita3IvaInclusa.KeyUp
        CalcolaPrezzoVendita3()
    End Sub

    Private Sub PrezzoVendita4IvaInclusa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita4IvaInclusa.KeyUp
        CalcolaPrezzoVendita4()
    End Sub

    Private Sub PrezzoVendita5IvaInclusa_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoVendita5IvaInclusa.KeyUp
        CalcolaPrezzoVendita5()
    End Sub

    ''' <summary>
    ''' Any text change, including one made by code, sets the form's Modificato flag.
    ''' </summary>
    Private Sub QuantitaRiordino_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuantitaRiordino.TextChanged
        Modificato = True
    End Sub

    Private Sub ScortaMinima_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScortaMinima.TextChanged
        Modificato = True
    End Sub

    ''' <summary>
    ''' Quantities get the same dot-to-comma swap as the price fields.
    ''' </summary>
    Private Sub QuantitaRiordino_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QuantitaRiordino.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    Private Sub ScortaMinima_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ScortaMinima.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 46 Then e.KeyChar = ","c
    End Sub

    ''' <summary>
    ''' Switching type raises CheckedChanged on both radio buttons, so ColoraTipologiaArticolo runs
    ''' once for each. Clearing TabStop keeps both buttons out of the Tab order.
    ''' </summary>
    Private Sub ArticoloComposto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticoloComposto.CheckedChanged
        Articolo.TabStop = False
        ArticoloComposto.TabStop = False
        ColoraTipologiaArticolo()
    End Sub

    Private Sub Articolo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Articolo.CheckedChanged
        Articolo.TabStop = False
        ArticoloComposto.TabStop = False
        ColoraTipologiaArticolo()
    End Sub

    ''' <summary>
    ''' Shows the selected type in maroon and the other in dark grey (RGB 64,64,64), then refreshes
    ''' which controls are enabled.
    ''' </summary>
    Public Sub ColoraTipologiaArticolo()
        ' While the group box is disabled nothing is recoloured, and AbilitaArticoloComposto is
        ' not reached either.
        If GroupBoxTipologiaArticolo.Enabled = False Then
            Exit Sub
        End If

        If Articolo.Checked = True Then
            Articolo.ForeColor = Color.Maroon
            ArticoloComposto.ForeColor = Color.FromArgb(64, 64, 64)
        End If

        If ArticoloComposto.Checked = True Then
            Articolo.ForeColor = Color.FromArgb(64, 64, 64)
            ArticoloComposto.ForeColor = Color.Maroon
        End If

        AbilitaArticoloComposto()
    End Sub

    ''' <summary>
    ''' Sets which type controls are editable. A nonzero Val(Indice.Text) is treated as an existing
    ''' article: type and sub-type are locked and shown as a label instead. Zero means a new article
    ''' whose type can still be chosen. The production button then depends only on the type and
    ''' sub-type check states.
    ''' </summary>
    Public Sub AbilitaArticoloComposto()
        If Val(Indice.Text) <> 0 Then
            PanelKitProduzione.Enabled = False
            Articolo.Enabled = False
            ArticoloComposto.Enabled = False
            If Articolo.Checked = True Then
                ' The tripled quotes put literal double quotes around the label text.
                LabelTipologiaArticolo.Text = """Articolo"""
                LabelKITProduzione.Visible = False
            Else
                LabelTipologiaArticolo.Text = """Articolo Composto"""
                ' For a composite article the label adds the sub-type, KIT or production.
                If ArticoloCompostoKit.Checked Then
                    LabelKITProduzione.Text = "(KIT)"
                Else
                    LabelKITProduzione.Text = "(Produzione)"
                End If
                LabelKITProduzione.Visible = True
            End If
            PanelTipologiaArticolo.Visible = True

            ' For an existing article, the bill-of-materials button is offered only to composite
            ' articles.
            If Articolo.Checked = True Then
                DistintaBase.Enabled = False
            Else
                DistintaBase.Enabled = True
            End If
        Else
            PanelTipologiaArticolo.Visible = False
            Articolo.Enabled = True
            ArticoloComposto.Enabled = True
            ' For a new article, the KIT/production panel and the bill-of-materials button follow
            ' the type choice.
            If Articolo.Checked = True Then
                PanelKitProduzione.Enabled = False
                DistintaBase.Enabled = False
            Else
                PanelKitProduzione.Enabled = True
                DistintaBase.Enabled = True
            End If
        End If

        Produci.Enabled = False

        ' Enabled only for a composite article with the production sub-type; KIT or plain articles
        ' leave it disabled.
        If ArticoloCompostoProduzione.Checked And ArticoloComposto.Checked Then
            Produci.Enabled = True
        Else
            Produci.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the bill-of-materials dialog only for a saved article. An Indice of 0, or non-numeric
    ''' text for which Val gives 0, stops with a warning.
    ''' </summary>
    Private Sub DistintaBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DistintaBase.Click
        If Val(Indice.Text) = 0 Then
            MsgBox("Attenzione, l'articolo deve essere creato prima di poter definire la distinta base!", vbExclamation)
        Else
            ' The index is handed over through the global g_IndiceArticolo, set before the dialog
            ' is shown.
            g_IndiceArticolo = Val(Indice.Text)
            ' Disposing the default form instance first makes ShowDialog open a newly created form
            ' instead of one left over from an earlier use.
            F_DistintaBase.Dispose()
            F_DistintaBase.ShowDialog()

            ' Reloads the article after the dialog closes, so changes made there appear on this
            ' form.
            If Val(Indice.Text) > 0 Then
                CaricaArticolo("Indice")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A KIT article gets its Movimenti button disabled and most group boxes hidden; any other
    ''' sub-type restores them.
    ''' </summary>
    Private Sub ArticoloCompostoKit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticoloCompostoKit.CheckedChanged
        If ArticoloCompostoKit.Checked = True Then
            Movimenti.Enabled = False
            NascondiVisualizzaGroupBoxPerArticoloKIT("Nascondi")
        Else
            Movimenti.Enabled = True
            NascondiVisualizzaGroupBoxPerArticoloKIT("Visualizza")
        End If

        ' Clearing TabStop keeps the sub-type radio buttons out of the Tab order.
        ArticoloCompostoKit.TabStop = False
        ArticoloCompostoProduzione.TabStop = False

        AbilitaArticoloComposto()
    End Sub

    Private Sub ArticoloCompostoProduzione_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArticoloCompostoProduzione.CheckedChanged
        ' Tests the KIT button rather than this one, so the result is the same whichever of the
        ' pair raised the event.
        If ArticoloCompostoKit.Checked = True Then
            Movimenti.Enabled = False
            NascondiVisualizzaGroupBoxPerArticoloKIT("Nascondi")
        Else
            Movimenti.Enabled = True
            NascondiVisualizzaGroupBoxPerArticoloKIT("Visualizza")
        End If

        ArticoloCompostoKit.TabStop = False
        ArticoloCompostoProduzione.TabStop = False

        AbilitaArticoloComposto()
    End Sub

    ''' <summary>
    ''' Toggles one fixed set of controls in both branches; any string other than "Nascondi" or
    ''' "Visualizza" does nothing. When adding a control to one list, add it to the other too.
    ''' </summary>
    Public Sub NascondiVisualizzaGroupBoxPerArticoloKIT(ByVal CosaFare As String)
        Select Case CosaFare
            Case "Nascondi"
                GroupBoxCampiRinominabili.Visible = False
                GroupBoxFornitori.Visible = False
                GroupBox2.Visible = False
                GroupBox3.Visible = False
                GroupBox4.Visible = False
                GroupBox5.Visible = False

                GroupBoxSeriali.Visible = False

                Fornitore.Visible = False

                GroupBoxMagazzini.Visible = False
                PanelInTuttiIMagazzini.Visible = False

                GroupBoxCodiciFatturaPA.Visible = False
                GroupBoxUltimiPrezzi.Visible = False

                GroupBoxLotti.Visible = False
                GroupBox12.Visible = False
                GroupBoxImmagine.Visible = False
                GroupBoxOpzioni.Visible = False
                GroupBoxCampoCalcolato.Visible = False

                ' The Contains check means hiding twice does not try to remove the page again.
                If TabControl3.TabPages.Contains(TabPage2) Then
                    TabControl3.TabPages.Remove(TabPage2)
                End If

            Case "Visualizza"
                GroupBoxCampiRinominabili.Visible = True
                GroupBoxFornitori.Visible = True
                GroupBox2.Visible = True
                GroupBox3.Visible = True
                GroupBox4.Visible = True
                GroupBox5.Visible = True

                GroupBoxSeriali.Visible = True

                Fornitore.Visible = True

                GroupBoxMagazzini.Visible = True
                PanelInTuttiIMagazzini.Visible = True

                GroupBoxCodiciFatturaPA.Visible = True
                GroupBoxUltimiPrezzi.Visible = True

                GroupBoxLotti.Visible = True
                GroupBox12.Visible = True
                GroupBoxImmagine.Visible = True
                GroupBoxOpzioni.Visible = True
                GroupBoxCampoCalcolato.Visible = True

                ' Re-inserted at index 1, as the second tab; the check prevents adding the same
                ' page twice.
                If Not TabControl3.TabPages.Contains(TabPage2) Then
                    TabControl3.TabPages.Insert(1, TabPage2)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Starts a production sheet for this article after three guards: the article must be saved, it
    ''' must have a bill of materials (EsistenzaDistintaBaseArticolo on Codice.Text), and the user
    ''' must confirm.
    ''' </summary>
    Private Sub Produci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Produci.Click
        If Val(Indice.Text) = 0 Then
            MsgBox("Attenzione, l'articolo deve essere creato prima di poter creare una scheda produzione!", vbExclamation)
            Exit Sub
        End If

        If EsistenzaDistintaBaseArticolo(Codice.Text) = False Then
            MsgBox("Attenzione, all'articolo non è associata alcuna distinta base, impossibile creare la scheda produzione!", vbExclamation)
            Exit Sub
        End If

        If MsgBox("Creare una scheda produzione per l'articolo: " & Codice.Text & " - " & Descrizione.Text & "?", vbYesNo + vbQuestion) = vbNo Then Exit Sub

        ' An already open production sheet is closed and its global index reset to 0 before the
        ' form is shown again for this article.
        If F_SchedaProduzione.Visible Then
            F_SchedaProduzione.Close()
            g_IndiceSchedaProduzione = 0
        End If

        ' Lets pending window messages, such as those from the close, be processed before the form
        ' is shown again.
        System.Windows.Forms.Application.DoEvents()

        F_SchedaProduzione.Show()
        ' Fields are filled after Show, on the displayed form. The reference date is today in
        ' short date format.
        F_SchedaProduzione.DataRiferimento.Text = FormatDateTime(Now.Date, DateFormat.ShortDate)
        F_SchedaProduzione.CodiceArticoloDaProdurre.Text = Codice.Text
        F_SchedaProduzione.AggiornaArticoloDaProdurre_Click("", AcceptButton)
        ' Cleared after the fill-in by code, so these values do not count as user edits on that
        ' form.
        F_SchedaProduzione.Modificato = False
    End Sub

    ''' <summary>
    ''' Clicking the plain-article button also selects the production sub-type, so a later switch to
    ''' composite starts from production. If the sub-type changes, its own CheckedChanged handler
    ''' then runs.
    ''' </summary>
    Private Sub Articolo_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Articolo.MouseUp
        ArticoloCompostoProduzione.Checked = True
    End Sub

    ''' <summary>
    ''' Rebuilds the serial grid as one unsortable column that fills the width, then loads it. The
    ''' grid stays hidden during the rebuild and is shown again before loading.
    ''' </summary>
    Public Sub DimensionaGrigliaSerialiDisponibili()
        GrigliaSerialiDisponibili.Visible = False
        GrigliaSerialiDisponibili.ColumnHeadersVisible = False
        ' Detaches any data source so rows can be added by hand in CaricaSerialiDisponibili.
        GrigliaSerialiDisponibili.DataSource = Nothing
        GrigliaSerialiDisponibili.RowCount = 1
        GrigliaSerialiDisponibili.CurrentCell = Nothing
        GrigliaSerialiDisponibili.ColumnCount = 0
        GrigliaSerialiDisponibili.Refresh()

        Dim TestoSeriale As New System.Windows.Forms.DataGridViewTextBoxColumn()
        TestoSeriale.HeaderText = " "
        ' Fill gives the single column the grid's whole width; the blank header text never shows
        ' because headers are hidden.
        TestoSeriale.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        GrigliaSerialiDisponibili.Columns.Insert(0, TestoSeriale)

        ' Only the column just added exists at this point, so the loop covers that one column.
        For Contatore As Integer = 0 To GrigliaSerialiDisponibili.ColumnCount - 1
            GrigliaSerialiDisponibili.Columns(Contatore).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        GrigliaSerialiDisponibili.Visible = True
        GrigliaSerialiDisponibili.ClearSelection()

        ' Loading must follow the column setup, because each loaded serial is written into cell 0.
        CaricaSerialiDisponibili()
    End Sub

    ''' <summary>
    ''' Lists each serial of the article (Codice.Text) in warehouse g_CodiceMagazzino with a
    ''' positive net quantity. Rows are appended without clearing the grid, so it relies on the
    ''' reset done by DimensionaGrigliaSerialiDisponibili.
    ''' </summary>
    Public Sub CaricaSerialiDisponibili()
        Dim cmd As New MySqlCommand
        Dim Tabella As String
        Dim SQL_DataReader As MySqlDataReader

        ' Per serial, sums loads minus unloads, leaving out NULL or empty serials. Example: loaded
        ' twice and unloaded once gives 2 - 1 = 1 and is listed; loaded and unloaded once gives 0
        ' and is skipped.
        Tabella = "Select Seriale, SUM(Carica) - SUM(Scarica) as TotaleDisponibilitaSeriale FROM TabellaRighe where Codice = @Codice"
        Tabella = Tabella & " and Seriale IS NOT NULL and Seriale <> '' and CodiceMagazzino = @CodiceMagazzino"
        Tabella = Tabella & " GROUP BY Seriale "

        cmd.CommandText = Tabella
        ' The article code and warehouse go in as query parameters rather than being concatenated
        ' into the SQL.
        cmd.Parameters.AddWithValue("@Codice", Codice.Text)
        cmd.Parameters.AddWithValue("@CodiceMagazzino", g_CodiceMagazzino)
        cmd.Connection = ConnessioneDB

        ' Uses the shared connection ConnessioneDB, which must already be open when this runs.
        SQL_DataReader = cmd.ExecuteReader()
        If SQL_DataReader.HasRows Then
            Do While SQL_DataReader.Read()
                ' Zero and negative balances are filtered here, not in the SQL.
                If SQL_DataReader("TotaleDisponibilitaSeriale") > 0 Then
                    ' Adds one row, then writes the serial into the only cell of the last row.
                    GrigliaSerialiDisponibili.Rows.Add(1)
                    GrigliaSerialiDisponibili.Rows(GrigliaSerialiDisponibili.RowCount - 1).Cells(0).Value = SQL_DataReader("Seriale")
                End If
            Loop
        End If

        ' The reader is closed before anything else uses ConnessioneDB, since a MySQL connection
        ' allows only one open reader at a time.
        SQL_DataReader.Close()
        GrigliaSerialiDisponibili.ClearSelection()

        ' The label wording follows g_NomeCodiceIdentificativoArticolo. A value other than
        ' Seriale, Matricola or IMEI leaves the label unchanged; the count shown is the grid's
        ' RowCount.
        If g_NomeCodiceIdentificativoArticolo = "Seriale" Then
            LabelSerialiDisponibili.Text = "Seriali disponibili: " & GrigliaSerialiDisponibili.RowCount & " "
        End If

        If g_NomeCodiceIdentificativoArticolo = "Matricola" Then
            LabelSerialiDisponibili.Text = "Matricole disponibili: " & GrigliaSerialiDisponibili.RowCount & " "
        End If

        If g_NomeCodiceIdentificativoArticolo = "IMEI" Then
            LabelSerialiDisponibili.Text = "IMEI disponibili: " & GrigliaSerialiDisponibili.RowCount & " "
        End If

    End Sub

    ''' <summary>
    ''' Any change of a Predefinito option refreshes the price images through
    ''' CaricaImmaginiPrezziPredefiniti. The handlers below repeat this pattern for each price.
    ''' </summary>
    Private Sub PredefinitoAcquisto_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoAcquisto.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    ''' <summary>
    ''' Clicking the image checks its option, which raises CheckedChanged and so refreshes the
    ''' images as well.
    ''' </summary>
    Private Sub ImmagineImponibileAcquisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileAcquisto.Click
        PredefinitoAcquisto.Checked = True
    End Sub

    Private Sub PredefinitoAcquistoIvato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoAcquistoIvato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoAcquisto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoAcquisto.Click
        PredefinitoAcquistoIvato.Checked = True
    End Sub

    Private Sub PredefinitoVendita1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita1.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita1.Click
        PredefinitoVendita1.Checked = True
    End Sub

    Private Sub PredefinitoVendita1Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita1Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita1.Click
        PredefinitoVendita1Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita2.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita2.Click
        PredefinitoVendita2.Checked = True
    End Sub

    Private Sub PredefinitoVendita2Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita2Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita2.Click
        PredefinitoVendita2Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita3.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita3.Click
        PredefinitoVendita3.Checked = True
    End Sub

    Private Sub PredefinitoVendita3Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita3Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita3.Click
        PredefinitoVendita3Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita4.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita4.Click
        PredefinitoVendita4.Checked = True
    End Sub

    Private Sub PredefinitoVendita4Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita4Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita4.Click
        PredefinitoVendita4Ivato.Checked = True
    End Sub

    Private Sub PredefinitoVendita5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita5.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineImponibileVendita5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineImponibileVendita5.Click
        PredefinitoVendita5.Checked = True
    End Sub

    Private Sub PredefinitoVendita5Ivato_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PredefinitoVendita5Ivato.CheckedChanged
        CaricaImmaginiPrezziPredefiniti()
    End Sub

    Private Sub ImmagineIvatoVendita5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineIvatoVendita5.Click
        PredefinitoVendita5Ivato.Checked = True
    End Sub

    ''' <summary>
    ''' Releasing the mouse on a price image marks the form as changed, in addition to the Click
    ''' that switches the option.
    ''' </summary>
    Private Sub ImmagineImponibileAcquisto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileAcquisto.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoAcquisto_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoAcquisto.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita1.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita1.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita2.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita2.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineImponibileVendita3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita3.MouseUp
        Modificato = True
    End Sub

    Private Sub ImmagineIvatoVendita3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineIvatoVendita3.MouseUp
        Modificato = True
    End Sub

    ''' <summary>
    ''' Same changed-flag marking for the net image of price 4.
    ''' </summary>
    Private Sub ImmagineImponibileVendita4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImmagineImponibileVendita4.MouseUp
        Modificato = True
    End Sub

End Class
