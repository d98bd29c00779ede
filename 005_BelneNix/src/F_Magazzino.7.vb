' Values the stock shown in the article grid, sends menu and button clicks on to other forms, and
' drives the labels drawn over the filter text boxes. CalcolaValoreMagazzinoNEW walks every grid
' row and adds up price times quantity, using the discounted price when a discount is set. It also
' keeps a quantity total for each VAT code, then shows the results in a message box while a
' counter label and the progress bar track the loop. Each filter box shows its label only while
' the box is empty and unfocused. Column width changes move the price and group combo boxes so
' they follow the grid columns.
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.FunzioniGenerali

Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads each row's displayed text: column 3 is the VAT code, column 4 the price, column 6 the
    ''' discount and column 10 the quantity. ArrayQuantita uses only slots 1 to 20. Column 1 of a
    ''' slot holds a VAT code and column 2 holds its running quantity as a string. Slots fill in the
    ''' order each code first appears, so at most 20 distinct codes get a total.
    ''' </summary>
    Public Sub CalcolaValoreMagazzinoNEW()

        ' Calcolo il valore del magazzino e le quantità

        Dim ArrayQuantita(20, 2) As String, ValoreMagazzino As Double, Quantita, Prezzo As Double, Sconto1 As Double
        Dim Sconto2 As Double, Trovato As Boolean, CodiceIva As String, PrezzoMagazzino As Double
        Dim x As Integer

        ValoreMagazzino = 0
        Quantita = 0
        Prezzo = 0
        Sconto1 = 0
        Sconto2 = 0

        ' The maximum equals the row count and the bar grows by one per row, so it is full exactly
        ' when the last row is done.
        ProgressBarMenu.Maximum = Griglia.RowCount
        ProgressBarMenu.Value = 0

        LabelContatore.Text = "1 di " & Griglia.RowCount

        For x = 0 To Griglia.RowCount - 1

            Trovato = False
            CodiceIva = Griglia.Rows(x).Cells(3).FormattedValue
            Prezzo = ConvertiInNumeroPerDB(Griglia.Rows(x).Cells(4).FormattedValue)
            Sconto1 = ConvertiInNumeroPerDB(Griglia.Rows(x).Cells(6).FormattedValue)
            ' Sconto2 is reset to zero on every row, so only the column 6 discount decides which
            ' branch below is taken.
            Sconto2 = 0
            Quantita = ConvertiInNumeroPerDB(Griglia.Rows(x).Cells(10).FormattedValue)

            PrezzoMagazzino = PrezzoMagazzino + Quantita

            ' An empty code would match the first free slot in the search below, because an unset
            ' array element compares equal to "" in VB, and it could not be told apart from an
            ' unused slot. Grouping such rows under "<?>" gives them a slot of their own.
            If CodiceIva = "" Then

                CodiceIva = "<?>"

            End If

            ' Example without a discount: price 10 and quantity 3 add 30 to the value. With a
            ' discount, the price returned by CalcolaSconto is multiplied by the quantity instead.
            If Sconto1 > 0 Or Sconto2 > 0 Then

                ValoreMagazzino = ValoreMagazzino + CalcolaSconto(Prezzo, Sconto1, Sconto2) * Quantita

            Else

                ValoreMagazzino = ValoreMagazzino + Prezzo * Quantita

            End If

            ' The stored total is a string, so it is converted back to a number before the row's
            ' quantity is added. For example, a slot holding "5" and a row with quantity 2 becomes
            ' 7.
            For z = 1 To 20

                If ArrayQuantita(z, 1) = CodiceIva Then
                    ArrayQuantita(z, 2) = ConvertiInNumeroPerDB(ArrayQuantita(z, 2)) + Quantita
                    Trovato = True
                    Exit For
                End If

            Next

            If Not Trovato Then

                ' Takes the first unset slot. Slots are only ever filled in order, so the used
                ' ones always stay contiguous from slot 1.
                For z = 1 To 20

                    If ArrayQuantita(z, 1) = "" Then
                        ArrayQuantita(z, 1) = CodiceIva
                        ArrayQuantita(z, 2) = Quantita
                        Exit For
                    End If

                Next

            End If

            ' The loop runs on the UI thread without yielding, so Refresh is needed to repaint the
            ' counter and the bar during the loop rather than only at the end.
            LabelContatore.Text = x + 1 & " di " & Griglia.RowCount
            LabelContatore.Refresh()

            ProgressBarMenu.Value = ProgressBarMenu.Value + 1
            ProgressBarMenu.Refresh()

        Next

        If Mid(ComboPrezzo.Text, Len(ComboPrezzo.Text) - 3, 4) = "i.i." Then

        Else

        End If

        Dim MessaggioCalcoliMagazzino As String

        ' The report starts with the selected price list name and the total value, rounded to
        ' g_DecimaliValuta decimals.
        MessaggioCalcoliMagazzino = "Listino: " & ComboPrezzo.Text & vbNewLine & "Valore: " & FormatNumber(ValoreMagazzino, g_DecimaliValuta) & " €" & vbNewLine & vbNewLine & "Totale quantità: "

        ' Stops at the first empty slot, which is correct only because the filling loop above
        ' keeps used slots contiguous. Each quantity is shown with g_DecimaliQta decimals.
        For z = 1 To 20

            If Not ArrayQuantita(z, 1) = "" Then

                MessaggioCalcoliMagazzino = MessaggioCalcoliMagazzino & vbNewLine & ArrayQuantita(z, 1) & ": " & FormatNumber(ArrayQuantita(z, 2), g_DecimaliQta)

            Else

                Exit For

            End If

        Next

        MsgBox(MessaggioCalcoliMagazzino, MsgBoxStyle.Information)

        ' Clears the counter and the bar once the message box is dismissed, because MsgBox blocks
        ' until then.
        LabelContatore.Text = ""
        ProgressBarMenu.Value = 0

    End Sub

    ''' <summary>
    ''' Refused when g_TipoLicenza has the "Read" value. Otherwise the utility form opens modally
    ''' and ActivatedDopoShowDialog runs with this form after it closes.
    ''' </summary>
    Private Sub ModificaListiniIvaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModificaListiniIvaToolStripMenuItem.Click

        ' Se è magazzino mostro la sottofinestra di modifica dei prezzi se disponibile

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        F_MagazzinoUtility.ShowDialog()
        ActivatedDopoShowDialog(Me)

    End Sub

    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged

        ' CodiceMagazzino's items are read by the same index as Magazzino's, so the two lists must
        ' be kept in the same order.
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)

        ' Other code can set NonFareSelectedIndexChangedMagazzini to change the selection without
        ' reloading the article grid.
        If Not NonFareSelectedIndexChangedMagazzini Then AggiornaGrigliaArticoli()

    End Sub

    ''' <summary>
    ''' Flips the check mark by hand, saves the new CheckState with ScriviVarInteger under a fixed
    ''' key, and reloads the grid so the column setting takes effect at once.
    ''' </summary>
    Private Sub NascondiColonneOrdinatiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NascondiColonneOrdinatiToolStripMenuItem.Click

        If NascondiColonneOrdinatiToolStripMenuItem.Checked = True Then

            NascondiColonneOrdinatiToolStripMenuItem.Checked = False

        Else

            NascondiColonneOrdinatiToolStripMenuItem.Checked = True

        End If

        ScriviVarInteger("F_Magazzino_NascondiColonneOrdinatiToolStripMenuItem", NascondiColonneOrdinatiToolStripMenuItem.CheckState)

        AggiornaGrigliaArticoli()

    End Sub

    Private Sub NuovoArticolo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NuovoArticolo.Click

        ' With errors ignored, a failure such as reading CurrentRow on an empty grid does not stop
        ' the rest of the steps, and the wait cursor is still reset at the end.
        On Error Resume Next

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' The current scroll position and selected row are stored in globals before the article
        ' sheet opens, and g_AggiornaF_MagazzinoInActivated is set.
        g_PrimaRigaVisualizzata = Griglia.FirstDisplayedScrollingRowIndex
        g_RigaSelezionataMagazzino = Griglia.CurrentRow.Index

        g_AggiornaF_MagazzinoInActivated = True

        ' An article sheet that is already open is closed through ChiudiForm before Show, so the
        ' sheet is shown again from a closed state, restored to normal size, with the cursor in
        ' its code field.
        If F_SchedaArticolo.Visible Then
            ChiudiForm(F_SchedaArticolo)
        End If

        F_SchedaArticolo.Show()

        F_SchedaArticolo.WindowState = FormWindowState.Normal

        F_SchedaArticolo.Codice.Focus()

        Me.Cursor = Cursors.Default

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Clicking the label drawn over the box hides it and moves focus into the box, so the label
    ''' never blocks typing.
    ''' </summary>
    Private Sub LabelCampo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo1.Click

        Me.LabelCampo1.Visible = False
        Me.Campo1.Focus()

    End Sub

    Private Sub Campo1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.GotFocus

        LabelCampo1.Visible = False

        ' Selecting the existing text lets new typing replace the old filter value instead of
        ' adding to it.
        If Not Campo1.Text = "" Then Campo1.SelectAll()

    End Sub

    ''' <summary>
    ''' The label comes back only when the box is left empty, so a filled box never has its value
    ''' hidden.
    ''' </summary>
    Private Sub Campo1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.LostFocus

        If Campo1.Text = "" Then

            Me.LabelCampo1.Visible = True

        Else

            Me.LabelCampo1.Visible = False

        End If

    End Sub

    Private Sub Campo1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.TextChanged

        ' Focused is checked so the label does not reappear while the user clears the box by
        ' typing. An unfocused box that is cleared from code still gets its label back.
        If Campo1.Text = "" And Campo1.Focused = False Then

            LabelCampo1.Visible = True

        Else

            LabelCampo1.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Campo2 to Campo5, Codice, CodiceAggiuntivo and Descrizione repeat the same four handlers as
    ''' Campo1, each paired with its own label.
    ''' </summary>
    Private Sub LabelCampo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo2.Click

        Me.LabelCampo2.Visible = False
        Me.Campo2.Focus()

    End Sub

    Private Sub Campo2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.GotFocus

        LabelCampo2.Visible = False

        If Not Campo2.Text = "" Then Campo2.SelectAll()

    End Sub

    Private Sub Campo2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.LostFocus

        If Campo2.Text = "" Then

            Me.LabelCampo2.Visible = True

        Else

            Me.LabelCampo2.Visible = False

        End If

    End Sub

    Private Sub Campo2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.TextChanged

        If Campo2.Text = "" And Campo2.Focused = False Then

            LabelCampo2.Visible = True

        Else

            LabelCampo2.Visible = False

        End If

    End Sub

    Private Sub LabelCampo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo3.Click

        Me.LabelCampo3.Visible = False
        Me.Campo3.Focus()

    End Sub

    Private Sub Campo3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.GotFocus

        LabelCampo3.Visible = False

        If Not Campo3.Text = "" Then Campo3.SelectAll()

    End Sub

    Private Sub Campo3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.LostFocus

        If Campo3.Text = "" Then

            Me.LabelCampo3.Visible = True

        Else

            Me.LabelCampo3.Visible = False

        End If

    End Sub

    Private Sub Campo3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.TextChanged

        If Campo3.Text = "" And Campo3.Focused = False Then

            LabelCampo3.Visible = True

        Else

            LabelCampo3.Visible = False

        End If

    End Sub

    Private Sub LabelCampo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo4.Click

        Me.LabelCampo4.Visible = False
        Me.Campo4.Focus()

    End Sub

    Private Sub Campo4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.GotFocus

        LabelCampo4.Visible = False

        If Not Campo4.Text = "" Then Campo4.SelectAll()

    End Sub

    Private Sub Campo4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.LostFocus

        If Campo4.Text = "" Then

            Me.LabelCampo4.Visible = True

        Else

            Me.LabelCampo4.Visible = False

        End If

    End Sub

    Private Sub Campo4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.TextChanged

        If Campo4.Text = "" And Campo4.Focused = False Then

            LabelCampo4.Visible = True

        Else

            LabelCampo4.Visible = False

        End If

    End Sub

    Private Sub LabelCampo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCampo5.Click

        Me.LabelCampo5.Visible = False
        Me.Campo5.Focus()

    End Sub

    Private Sub Campo5_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.GotFocus

        LabelCampo5.Visible = False

        If Not Campo5.Text = "" Then Campo5.SelectAll()

    End Sub

    Private Sub Campo5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.LostFocus

        If Campo5.Text = "" Then

            Me.LabelCampo5.Visible = True

        Else

            Me.LabelCampo5.Visible = False

        End If

    End Sub

    Private Sub Campo5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.TextChanged

        If Campo5.Text = "" And Campo5.Focused = False Then

            LabelCampo5.Visible = True

        Else

            LabelCampo5.Visible = False

        End If

    End Sub

    Private Sub LabelCodice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodice.Click

        Me.LabelCodice.Visible = False
        Me.Codice.Focus()

    End Sub

    Private Sub Codice_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.GotFocus

        LabelCodice.Visible = False

        If Not Codice.Text = "" Then Codice.SelectAll()

    End Sub

    Private Sub Codice_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.LostFocus

        If Codice.Text = "" Then

            Me.LabelCodice.Visible = True

        Else

            Me.LabelCodice.Visible = False

        End If

    End Sub

    Private Sub Codice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Codice.TextChanged

        If Codice.Text = "" And Codice.Focused = False Then

            LabelCodice.Visible = True

        Else

            LabelCodice.Visible = False

        End If

    End Sub

    Private Sub LabelCodiceAggiuntivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceAggiuntivo.Click

        Me.LabelCodiceAggiuntivo.Visible = False
        Me.CodiceAggiuntivo.Focus()

    End Sub

    Private Sub CodiceAggiuntivo_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceAggiuntivo.GotFocus

        LabelCodiceAggiuntivo.Visible = False

        If Not CodiceAggiuntivo.Text = "" Then CodiceAggiuntivo.SelectAll()

    End Sub

    Private Sub CodiceAggiuntivo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceAggiuntivo.LostFocus

        If CodiceAggiuntivo.Text = "" Then

            Me.LabelCodiceAggiuntivo.Visible = True

        Else

            Me.LabelCodiceAggiuntivo.Visible = False

        End If

    End Sub

    Private Sub CodiceAggiuntivo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceAggiuntivo.TextChanged

        If CodiceAggiuntivo.Text = "" And CodiceAggiuntivo.Focused = False Then

            LabelCodiceAggiuntivo.Visible = True

        Else

            LabelCodiceAggiuntivo.Visible = False

        End If

    End Sub

    Private Sub LabelDescrizione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDescrizione.Click

        Me.LabelDescrizione.Visible = False
        Me.Descrizione.Focus()

    End Sub

    Private Sub Descrizione_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.GotFocus

        LabelDescrizione.Visible = False

        If Not Descrizione.Text = "" Then Descrizione.SelectAll()

    End Sub

    Private Sub Descrizione_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.LostFocus

        If Descrizione.Text = "" Then

            Me.LabelDescrizione.Visible = True

        Else

            Me.LabelDescrizione.Visible = False

        End If

    End Sub

    Private Sub Descrizione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Descrizione.TextChanged

        If Descrizione.Text = "" And Descrizione.Focused = False Then

            LabelDescrizione.Visible = True

        Else

            LabelDescrizione.Visible = False

        End If

    End Sub

    Private Sub LabelPrezzoDa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPrezzoDa.Click

        Me.LabelPrezzoDa.Visible = False
        Me.PrezzoDa.Focus()

    End Sub

    Private Sub PrezzoDa_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoDa.GotFocus

        LabelPrezzoDa.Visible = False

        If Not PrezzoDa.Text = "" Then PrezzoDa.SelectAll()

    End Sub

    Private Sub PrezzoDa_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoDa.LostFocus

        If PrezzoDa.Text = "" Then

            Me.LabelPrezzoDa.Visible = True

        Else

            Me.LabelPrezzoDa.Visible = False
            ' Rewrites the value with g_DecimaliPrezzo decimals in the current culture's format.
            ' For example, with 2 decimals "5" becomes 5.00 with the local separator. The new text
            ' is not empty, so the TextChanged handler keeps the label hidden.
            PrezzoDa.Text = FormatNumber(ConvertiInNumero(PrezzoDa.Text), g_DecimaliPrezzo)

        End If

    End Sub

    Private Sub PrezzoDa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoDa.TextChanged

        If PrezzoDa.Text = "" And PrezzoDa.Focused = False Then

            LabelPrezzoDa.Visible = True

        Else

            LabelPrezzoDa.Visible = False

        End If

    End Sub

    Private Sub LabelPrezzoA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPrezzoA.Click

        Me.LabelPrezzoA.Visible = False
        Me.PrezzoA.Focus()

    End Sub

    Private Sub PrezzoA_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoA.GotFocus

        LabelPrezzoA.Visible = False

        If Not PrezzoA.Text = "" Then PrezzoA.SelectAll()

    End Sub

    Private Sub PrezzoA_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoA.LostFocus

        If PrezzoA.Text = "" Then

            Me.LabelPrezzoA.Visible = True

        Else

            Me.LabelPrezzoA.Visible = False
            ' Same normalisation as PrezzoDa, so both ends of the price range are shown the same
            ' way.
            PrezzoA.Text = FormatNumber(ConvertiInNumero(PrezzoA.Text), g_DecimaliPrezzo)

        End If

    End Sub

    Private Sub PrezzoA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrezzoA.TextChanged

        If PrezzoA.Text = "" And PrezzoA.Focused = False Then

            LabelPrezzoA.Visible = True

        Else

            LabelPrezzoA.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Restores the cursor, closes ConnessioneDBL and empties the progress bar. The timer is then
    ''' stopped and disabled, so each Start gives exactly one tick.
    ''' </summary>
    Private Sub TimerStampa_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStampa.Tick

        Me.Cursor = Cursors.Default

        ConnessioneDBL.Close()

        ProgressBarMenu.Value = 0

        TimerStampa.Stop()
        TimerStampa.Enabled = False   'non riattivare

    End Sub

    Public Sub PosizionaCombo()

        ' The guard skips placement until the grid has at least 14 columns, so the widths below
        ' are read only when those columns exist.
        If Griglia.ColumnCount < 14 Then

            Exit Sub

        End If

        ' The x position is the sum of the widths of columns 1 to 3 plus one pixel, and y stays at
        ' 9. For example, widths 80, 200 and 50 put ComboPrezzo at x 331. ComboGruppo adds the
        ' widths of columns 4 and 5 as well.
        ComboPrezzo.Location = New Point(Griglia.Columns(1).Width + Griglia.Columns(2).Width + Griglia.Columns(3).Width + 1, 9)
        ComboGruppo.Location = New Point(Griglia.Columns(1).Width + Griglia.Columns(2).Width + Griglia.Columns(3).Width + Griglia.Columns(4).Width + Griglia.Columns(5).Width + 1, 9)

    End Sub

    Private Sub Griglia_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles Griglia.ColumnWidthChanged

        ' Runs on every column resize so both combos keep their place over the grid columns.
        Call PosizionaCombo()

    End Sub

    Private Sub InserisciInTuttiIMagazziniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InserisciInTuttiIMagazziniToolStripMenuItem.Click
        InserisciArticoliVisualizzatiInTuttiIMagazzini()
    End Sub

    Private Sub Etichette_Click(sender As Object, e As EventArgs) Handles Etichette.Click

        ' Records this form's name in the global before the label printing form opens.
        g_ChiChiamaStampaEtichetteNEW = Me.Name

        ' Disposing the default form instance first means the next access through the default
        ' instance creates a new form, so the dialog opens fresh each time.
        F_StampaEtichetteNEW.Dispose()

        F_StampaEtichetteNEW.ShowDialog()

    End Sub

End Class
