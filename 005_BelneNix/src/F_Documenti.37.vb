' Code-behind for a document-editing form. It switches the serial and lot views of the row grid
' and shows placeholder labels over the subject and notes boxes. Its main job is an editor for a
' list of sections, each held as one slot of the string array VRigaOFT: column 1 is plain text, 2
' quantity, 3 unit price, 4 VAT code, 5 line total and 6 RTF text. ScrollBarRigheOFT.Maximum is
' the number of sections and its Value is the 1-based slot being edited. GrigliaOFT shows one row
' per section and marks the current one. While code loads the editor controls,
' NonInserireRigaInvettoreOFT and NonFareSelectChangeCodiceIva stay set so that the control events
' do not write back into the array.
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic
Imports MySql.Data.MySqlClient

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The other view toggles are disabled first and enabled again only when serials end up
    ''' unchecked, so the lot and warehouse views stay locked while serials are shown. When checked,
    ''' the current cell moves to the serial column of the first row; when unchecked, it moves to
    ''' the first column of the last row.
    ''' </summary>
    Private Sub VisualizzaSeriali_MouseUp(ByVal sender As System.Object, ByVal e As  System.Windows.Forms.MouseEventArgs) Handles VisualizzaSeriali.MouseUp

        'Seriali
        VisualizzaMagazziniInRighe.Enabled = False
        VisualizzaLotti.Enabled = False
        GroupBox27.Enabled = False

        Call DimensionaGrigliaRighe()

        If VisualizzaSeriali.Checked = True Then
            Righe.Focus()
            Righe.CurrentCell = Righe(NumColSeriale, 0)

        Else
            Righe.Focus()
            Righe.CurrentCell = Righe(0, Righe.RowCount - 1)

        End If

        If VisualizzaSeriali.Checked = False Then
            VisualizzaMagazziniInRighe.Enabled = True
            VisualizzaLotti.Enabled = True
            GroupBox27.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Works like the serial toggle, but it does not touch GroupBox27. While lots are shown, only
    ''' the serial and warehouse toggles stay locked.
    ''' </summary>
    Private Sub VisualizzaLotti_MouseUp(ByVal sender As System.Object, ByVal e As  System.Windows.Forms.MouseEventArgs) Handles VisualizzaLotti.MouseUp

        'Lotti
        VisualizzaSeriali.Enabled = False
        VisualizzaMagazziniInRighe.Enabled = False

        Call DimensionaGrigliaRighe()

        If VisualizzaLotti.Checked = True Then
            Righe.Focus()
            Righe.CurrentCell = Righe(NumColNumeroLotto, 0)

        Else
            Righe.Focus()
            Righe.CurrentCell = Righe(0, Righe.RowCount - 1)

        End If

        If VisualizzaLotti.Checked = False Then
            VisualizzaMagazziniInRighe.Enabled = True
            VisualizzaSeriali.Enabled = True
        End If


    End Sub

    Private Sub TimerTooltipNumerazione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerTooltipNumerazione.Tick
        Dim TimerPopUp As New ClassTimer("Numerazione Documenti", "Inserire il numero da cui si intende iniziare...", Me, 310, 25, 30000)
        ' Stopping and disabling the timer makes the popup appear once per start of the timer.
        TimerTooltipNumerazione.Stop()
        TimerTooltipNumerazione.Enabled = False
    End Sub

    Private Sub LabelCopriOggetto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCopriOggettoOFT.Click
        ' The label lies over the empty text box as a placeholder, so a click on it has to hide it
        ' and pass focus to the box underneath.
        LabelCopriOggettoOFT.Visible = False
        OggettoOFT.Focus()
    End Sub

    Private Sub OggettoOFT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OggettoOFT.LostFocus
        ' The text is trimmed before the test, so a box holding only spaces counts as empty and
        ' gets its placeholder back.
        If Trim(OggettoOFT.Text) = "" Then
            LabelCopriOggettoOFT.Visible = True
        Else
            LabelCopriOggettoOFT.Visible = False
        End If
    End Sub

    Private Sub LabelCopriAnnotazioni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCopriAnnotazioniOFT.Click
        LabelCopriAnnotazioniOFT.Visible = False
        AnnotazioniOFT.Focus()
    End Sub

    Private Sub AnnotazioniOFT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnnotazioniOFT.LostFocus
        If Trim(AnnotazioniOFT.Text) = "" Then
            LabelCopriAnnotazioniOFT.Visible = True
        Else
            LabelCopriAnnotazioniOFT.Visible = False
        End If
    End Sub

    Private Sub OggettoOFT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles OggettoOFT.GotFocus
        LabelCopriOggettoOFT.Visible = False
    End Sub

    Private Sub OggettoOFT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OggettoOFT.TextChanged
        ' Any change marks the document as modified, including text set by code, for example the
        ' clearing done in PulisciCampiRigheOFT. The placeholder is updated only while the box is
        ' not focused, so it never covers the box while the user types.
        Modificato = True
        If OggettoOFT.Focused = False Then
            If Trim(OggettoOFT.Text) = "" Then
                LabelCopriOggettoOFT.Visible = True
            Else
                LabelCopriOggettoOFT.Visible = False
            End If
        End If

    End Sub

    Private Sub AnnotazioniOFT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnnotazioniOFT.TextChanged
        ' Same rule as the subject box: mark the document modified, and update the placeholder
        ' only when the change did not come from typing in the focused box.
        Modificato = True
        If AnnotazioniOFT.Focused = False Then
            If Trim(AnnotazioniOFT.Text) = "" Then
                LabelCopriAnnotazioniOFT.Visible = True
            Else
                LabelCopriAnnotazioniOFT.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the section grid from scratch with two unbound text columns: a narrow marker column
    ''' and a label column. The grid is hidden during the rebuild and shown again at the end.
    ''' </summary>
    Sub DimensionaGrigliaOFT()


        GrigliaOFT.Visible = False

        GrigliaOFT.DataSource = Nothing

        GrigliaOFT.RowCount = 0

        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaOFT.CurrentCell = Nothing
        GrigliaOFT.ColumnCount = 0

        GrigliaOFT.Refresh()

        Dim D_V_GrigliaOFT_C1 As New System.Windows.Forms.DataGridViewTextBoxColumn
        D_V_GrigliaOFT_C1.HeaderText = ""
        D_V_GrigliaOFT_C1.DefaultCellStyle.SelectionForeColor = ColoreSelezioneSezione.BackColor
        ' The marker column's width is taken from NumColSeriale.
        D_V_GrigliaOFT_C1.Width = NumColSeriale

        Dim D_V_GrigliaOFT_C2 As New System.Windows.Forms.DataGridViewTextBoxColumn
        D_V_GrigliaOFT_C2.HeaderText = ""
        D_V_GrigliaOFT_C2.DefaultCellStyle.SelectionForeColor = ColoreSelezioneSezione.BackColor
        ' The label column fills the rest of the grid, less 3 pixels. For example, a grid 300 wide
        ' with a 20-wide marker column gives 277.
        D_V_GrigliaOFT_C2.Width = GrigliaOFT.Width - D_V_GrigliaOFT_C1.Width - 3

        GrigliaOFT.Columns.Insert(0, D_V_GrigliaOFT_C1)
        GrigliaOFT.Columns.Insert(1, D_V_GrigliaOFT_C2)

        For ContatoreColonne As Integer = 0 To GrigliaOFT.ColumnCount - 1
            ' No column can be sorted, so grid row n-1 always matches slot n of the array.
            GrigliaOFT.Columns(ContatoreColonne).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaOFT.ColumnHeadersVisible = False

        GrigliaOFT.Visible = True

        GrigliaOFT.ClearSelection()

    End Sub

    ''' <summary>
    ''' Rebuilds one grid row per section, only when ModelloX is checked. In VB, + binds tighter
    ''' than &amp;, so the label number is the counter plus one. With Maximum 3 the rows read
    ''' NomeRigaOFT followed by 1, 2 and 3.
    ''' </summary>
    Sub AggiornaGrigliaOFT()

        If ModelloX.Checked = False Then Exit Sub

        With GrigliaOFT
            .RowCount = 0
            For ContatoreRighe = 0 To ScrollBarRigheOFT.Maximum - 1
                GrigliaOFT.Rows.Add()
                GrigliaOFT.Rows(GrigliaOFT.RowCount - 1).Cells(1).Value = NomeRigaOFT & " " & ContatoreRighe + 1
            Next
            Call ColoraSezioniOFT()
        End With

    End Sub

    ''' <summary>
    ''' Every row is first reset to an empty marker and dark grey text, so the previous mark is
    ''' cleared.
    ''' </summary>
    Sub ColoraSezioniOFT()

        For ContatoreRighe = 0 To GrigliaOFT.RowCount - 1
            GrigliaOFT.Rows(ContatoreRighe).Cells(0).Value = ""
            GrigliaOFT.Item(0, ContatoreRighe).Style.ForeColor = Color.FromArgb(64, 64, 64)
            GrigliaOFT.Item(1, ContatoreRighe).Style.ForeColor = Color.FromArgb(64, 64, 64)

        Next
        GrigliaOFT.ClearSelection()

        ' Stops here when the grid has no rows, which also happens when AggiornaGrigliaOFT skipped
        ' building it.
        If GrigliaOFT.RowCount = 0 Then Exit Sub

        ' The scroll value is 1-based and grid rows are 0-based. Value 2 puts the « marker and the
        ' highlight colour on grid row 1.
        GrigliaOFT.Rows(ScrollBarRigheOFT.Value - 1).Cells(0).Value = "«"
        GrigliaOFT.Item(0, ScrollBarRigheOFT.Value - 1).Style.ForeColor = ColoreSelezioneSezione.BackColor
        GrigliaOFT.Item(1, ScrollBarRigheOFT.Value - 1).Style.ForeColor = ColoreSelezioneSezione.BackColor

    End Sub

    ''' <summary>
    ''' The blank first entry lets a section have no VAT code. The other entries follow the row
    ''' order of TabellaIVA.
    ''' </summary>
    Sub CaricaComboCodiceIvaOFT()
        CodiceIvaOFT.Text = ""
        CodiceIvaOFT.Items.Clear()
        CodiceIvaOFT.Items.Add("")
        For ContatoreCodiceIVA = 0 To DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows.Count - 1
            CodiceIvaOFT.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaIVA").Rows(ContatoreCodiceIVA)("Codice").ToString)
        Next
    End Sub

    ''' <summary>
    ''' The loop adds one per section, so RigheVuote ends equal to Maximum. The function returns
    ''' True when the last section has empty plain text; with Maximum 4 it tests VRigaOFT(4,1). With
    ''' a single section it always returns False.
    ''' </summary>
    Function UltimaRigaInseriraVuotaOFT() As Boolean
        UltimaRigaInseriraVuotaOFT = False
        If ScrollBarRigheOFT.Maximum = 1 Then Exit Function
        Dim RigheVuote As Integer = 0
        For ContatoreRigheRiordina = 1 To ScrollBarRigheOFT.Maximum
            RigheVuote = RigheVuote + 1
        Next
        If VRigaOFT(RigheVuote, 1) = "" Then UltimaRigaInseriraVuotaOFT = True
    End Function

    ''' <summary>
    ''' Finds the first section before the last one whose plain text is empty. It then shifts every
    ''' later slot up by one and clears the last slot. With Maximum 4 and slot 2 empty: 2 takes 3, 3
    ''' takes 4, and 4 is blanked. Maximum itself is not changed here.
    ''' </summary>
    Sub RiordinaRigheOFT()
        If ScrollBarRigheOFT.Maximum = 1 Then Exit Sub
        Dim ContatoreRiigheDaMandareSopra As Integer = 0

        For ContatoreRigheDaRiordinare = 1 To ScrollBarRigheOFT.Maximum
            If ContatoreRigheDaRiordinare <> ScrollBarRigheOFT.Maximum Then
                If VRigaOFT(ContatoreRigheDaRiordinare, 1) = "" Then
                    ContatoreRiigheDaMandareSopra = ContatoreRigheDaRiordinare
                    Exit For
                End If
            End If
        Next

        For ContatoreRigheDaRiordinare = ContatoreRiigheDaMandareSopra To ScrollBarRigheOFT.Maximum
            If ContatoreRigheDaRiordinare <> ScrollBarRigheOFT.Maximum Then
                VRigaOFT(ContatoreRigheDaRiordinare, 1) = VRigaOFT(ContatoreRigheDaRiordinare + 1, 1)
                VRigaOFT(ContatoreRigheDaRiordinare, 2) = VRigaOFT(ContatoreRigheDaRiordinare + 1, 2)
                VRigaOFT(ContatoreRigheDaRiordinare, 3) = VRigaOFT(ContatoreRigheDaRiordinare + 1, 3)
                VRigaOFT(ContatoreRigheDaRiordinare, 4) = VRigaOFT(ContatoreRigheDaRiordinare + 1, 4)
                VRigaOFT(ContatoreRigheDaRiordinare, 5) = VRigaOFT(ContatoreRigheDaRiordinare + 1, 5)
                VRigaOFT(ContatoreRigheDaRiordinare, 6) = VRigaOFT(ContatoreRigheDaRiordinare + 1, 6)

            Else
                VRigaOFT(ContatoreRigheDaRiordinare, 1) = ""
                VRigaOFT(ContatoreRigheDaRiordinare, 2) = ""
                VRigaOFT(ContatoreRigheDaRiordinare, 3) = ""
                VRigaOFT(ContatoreRigheDaRiordinare, 4) = ""
                VRigaOFT(ContatoreRigheDaRiordinare, 5) = ""
                VRigaOFT(ContatoreRigheDaRiordinare, 6) = ""
            End If
        Next

        AggiornaGrigliaOFT()

    End Sub

    Sub PulisciVRigheOFT()

        ' Blanks all six columns of slots 1 through 100; slot 0 is left as it is.
        For ContatoreImpostaRigheOFT = 1 To 100
            VRigaOFT(ContatoreImpostaRigheOFT, 1) = ""
            VRigaOFT(ContatoreImpostaRigheOFT, 2) = ""
            VRigaOFT(ContatoreImpostaRigheOFT, 3) = ""
            VRigaOFT(ContatoreImpostaRigheOFT, 4) = ""
            VRigaOFT(ContatoreImpostaRigheOFT, 5) = ""
            VRigaOFT(ContatoreImpostaRigheOFT, 6) = ""
        Next

    End Sub

    ''' <summary>
    ''' Resets the editor to a single empty section.
    ''' </summary>
    Sub PulisciCampiRigheOFT()

        OggettoOFT.Text = ""
        AnnotazioniOFT.Text = ""

        ' Maximum is lowered before Minimum and Value. A Maximum below the current Value pulls the
        ' Value down with it, which raises ValueChanged and reloads the editor before the array is
        ' cleared.
        ScrollBarRigheOFT.Maximum = 1
        ScrollBarRigheOFT.Minimum = 1
        ScrollBarRigheOFT.Value = 1

        PulisciVRigheOFT()

        ' Argument 0 clears only the editor controls; the array was already blanked by
        ' PulisciVRigheOFT.
        PulisciRigaOFT(0)
        AggiornaGrigliaOFT()

    End Sub

    Sub PulisciRigaOFT(ByVal VRigaTMP As Integer)

        ' The guard stops RigaOFT's TextChanged from saving the emptied controls into the current
        ' slot.
        NonInserireRigaInvettoreOFT = True

        RigaOFT.Rtf = ""

        ' Quantity and price are shown as zero with the document's number of decimals.
        QtaOFT.Text = FormatNumber(ConvertiInNumero("0"), DecimaliQtaDocumento)
        PrezzoUnitarioOFT.Text = FormatNumber(ConvertiInNumero("0"), DecimaliPrezzoDocumento)
        CodiceIvaOFT.Text = ""

        NonInserireRigaInvettoreOFT = False

        ' A positive argument also blanks that array slot; 0 leaves the array untouched.
        If VRigaTMP > 0 Then

            VRigaOFT(VRigaTMP, 1) = ""
            VRigaOFT(VRigaTMP, 2) = ""
            VRigaOFT(VRigaTMP, 3) = ""
            VRigaOFT(VRigaTMP, 4) = ""
            VRigaOFT(VRigaTMP, 5) = ""
            VRigaOFT(VRigaTMP, 6) = ""

        End If

        AggiornaGrigliaOFT()

    End Sub

    Private Sub PulsanteCancellaRigaOFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PulsanteCancellaRigaOFT.Click

        Dim RispostaAllaDomanda As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Sicuri di voler cancellare la sezione selezionata?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If RispostaAllaDomanda = MsgBoxResult.No Then Exit Sub

        CancellaRigaOFT(ScrollBarRigheOFT.Value) 'SULL'ARRAY

        ' Deleting the last section needs no shift, because lowering Maximum already drops it.
        If ScrollBarRigheOFT.Value <> ScrollBarRigheOFT.Maximum Then
            Call RiordinaRigheOFT()
        End If

        ' Reloads whatever section now sits at the scroll value, then recomputes the VAT summary
        ' and the totals.
        CaricaRigaOFT(ScrollBarRigheOFT.Value)
        CompilaGrigliaIvaOFT()
        CalcolaTotaleOFT()

        Modificato = True


    End Sub

    ''' <summary>
    ''' Clears the slot at the scroll bar's current value, then shrinks the section count unless
    ''' only one section is left. If the lower Maximum falls below Value, the scroll bar moves Value
    ''' down and ValueChanged loads that section.
    ''' </summary>
    Sub CancellaRigaOFT(ByVal RigaDaCancellareTMP As Integer)

        PulisciRigaOFT(ScrollBarRigheOFT.Value)

        If ScrollBarRigheOFT.Maximum > 1 Then
            ScrollBarRigheOFT.Maximum = ScrollBarRigheOFT.Maximum - 1
        End If

        AggiornaGrigliaOFT()

    End Sub

    Private Sub PulsanteAggiungiRigaOFT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PulsanteAggiungiRigaOFT.Click

        ' No new section is added while the editor text is blank or the last section is still
        ' empty. This keeps empty sections from piling up.
        If Trim(RigaOFT.Text) = "" Or UltimaRigaInseriraVuotaOFT() = True Then
            MsgBox("Attenzione, impossibile aggiungere moduli in quanto l'ultimo modulo è vuoto!", MsgBoxStyle.Exclamation)
            RigaOFT.Focus()
            Exit Sub
        End If

        ' Saves the editor into the current slot before the controls are cleared.
        InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)

        PulisciRigaOFT(0)


        'Dimensiona Scroller
        GrigliaOFT.Rows.Add()
        ' After Rows.Add, RowCount is the new section's 1-based number: two rows become three, and
        ' the new row is labelled 3.
        GrigliaOFT.Rows(GrigliaOFT.RowCount - 1).Cells(1).Value = NomeRigaOFT & " " & GrigliaOFT.RowCount

        ' Maximum has to grow before Value is moved onto it, because Value cannot pass Maximum.
        ' ValueChanged then loads the new, empty slot and marks its grid row.
        ScrollBarRigheOFT.Maximum = ScrollBarRigheOFT.Maximum + 1
        ScrollBarRigheOFT.Value = ScrollBarRigheOFT.Maximum
        Modificato = True
        RigaOFT.Focus()

    End Sub

    Private Sub ScrollBarRigheOFT_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScrollBarRigheOFT.ValueChanged

        ' Switching sections saves nothing here. Edits already reach the array through the text,
        ' key and combo events.
        CaricaRigaOFT(ScrollBarRigheOFT.Value)
        ColoraSezioniOFT()

    End Sub

    ''' <summary>
    ''' Fills the editor from a slot, with both guards set so the control events neither write back
    ''' nor recompute. The RTF in column 6 is loaded first. If that conversion fails with error 5
    ''' (invalid procedure call or argument), the plain text in column 1 is used instead. Resume
    ''' Next then goes on with quantity, price and VAT code. Any other error number skips only the
    ''' failing line.
    ''' </summary>
    Sub CaricaRigaOFT(ByVal RigaDaCaricareTMP As Integer)

        On Error GoTo Errore

        NonInserireRigaInvettoreOFT = True

        RigaOFT.Rtf = COnvertiTextToRTF(VRigaOFT(RigaDaCaricareTMP, 6))

        QtaOFT.Text = FormatNumber(ConvertiInNumero(VRigaOFT(RigaDaCaricareTMP, 2)), DecimaliQtaDocumento)
        PrezzoUnitarioOFT.Text = FormatNumber(ConvertiInNumero(VRigaOFT(RigaDaCaricareTMP, 3)), DecimaliPrezzoDocumento)
        NonFareSelectChangeCodiceIva = True
        CodiceIvaOFT.Text = VRigaOFT(RigaDaCaricareTMP, 4)
        NonFareSelectChangeCodiceIva = False

        NonInserireRigaInvettoreOFT = False

        On Error GoTo 0
        Exit Sub
Errore:
        If Err.Number = 5 Then

            'VECCHIO METODO

            RigaOFT.Text = VRigaOFT(RigaDaCaricareTMP, 1)

        End If
        Resume Next
    End Sub

    ''' <summary>
    ''' Copies the editor into a slot unless the load/clear guard is set. Column 5 holds price times
    ''' quantity, formatted with the price decimals: quantity 3 at 12,50 gives 37,50. Column 1 keeps
    ''' plain text for the emptiness checks; column 6 keeps the RTF used to reload.
    ''' </summary>
    Sub InserisciRigaInvettoreOFT(ByVal VRigaTMP As Integer)

        If NonInserireRigaInvettoreOFT = True Then Exit Sub

        VRigaOFT(VRigaTMP, 1) = RigaOFT.Text
        VRigaOFT(VRigaTMP, 2) = FormatNumber(ConvertiInNumero(QtaOFT.Text), DecimaliQtaDocumento)
        VRigaOFT(VRigaTMP, 3) = FormatNumber(ConvertiInNumero(PrezzoUnitarioOFT.Text), DecimaliPrezzoDocumento)
        VRigaOFT(VRigaTMP, 4) = CodiceIvaOFT.Text
        VRigaOFT(VRigaTMP, 5) = FormatNumber((ConvertiInNumero(PrezzoUnitarioOFT.Text) * ConvertiInNumero(QtaOFT.Text)), DecimaliPrezzoDocumento)

        VRigaOFT(VRigaTMP, 6) = RigaOFT.Rtf

    End Sub

    Private Sub RigaOFT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RigaOFT.TextChanged
        InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)
    End Sub

    Private Sub QtaOFT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QtaOFT.KeyPress
        Dim keyascii As Short = Asc(e.KeyChar)
        ' Both the point (46) and the comma (44) are turned into a comma, so either key types the
        ' decimal separator.
        If keyascii = 46 Or keyascii = 44 Then
            e.KeyChar = Chr(44)
        End If
    End Sub

    Private Sub QtaOFT_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles QtaOFT.KeyUp


        ' Each key release saves the slot, then rebuilds the VAT summary and the total, in that
        ' order, so both read the updated array.
        Modificato = True
        InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)
        Call CompilaGrigliaIvaOFT()

        CalcolaTotaleOFT()


    End Sub

    Private Sub PrezzoUnitarioOFT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles PrezzoUnitarioOFT.KeyPress
        Dim keyascii As Short = Asc(e.KeyChar)
        If keyascii = 46 Or keyascii = 44 Then
            e.KeyChar = Chr(44)
        End If
    End Sub

    Private Sub PrezzoUnitarioOFT_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles PrezzoUnitarioOFT.KeyUp


        ' Same sequence as for quantity: save, VAT summary, then total.
        Modificato = True
        InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)
        Call CompilaGrigliaIvaOFT()
        CalcolaTotaleOFT()

    End Sub

    Private Sub RigaOFT_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RigaOFT.KeyUp
        Modificato = True
        InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)
    End Sub

    Private Sub LabelPrezzoUnitario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPrezzoUnitario.Click
        ' Removes VAT from the price as price / (1 + rate / 100), with the rate looked up from the
        ' selected code. For example, 122 at a rate of 22 gives 122 / 1.22 = 100. A zero price or
        ' a blank code is refused with a message.
        Dim Risposta As Microsoft.VisualBasic.MsgBoxResult = MsgBox("Scorporare l'iva?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If Risposta = MsgBoxResult.Yes Then
            If ConvertiInNumero(PrezzoUnitarioOFT.Text) <> 0 And CodiceIvaOFT.Text <> "" Then
                Dim Divisore As Double = 1 + TrovaValoreCodiceIva(CodiceIvaOFT.Text) / 100
                Dim Dividendo As Double = ConvertiInNumero(PrezzoUnitarioOFT.Text)
                PrezzoUnitarioOFT.Text = FormatNumber(Dividendo / Divisore, DecimaliPrezzoDocumento)
                Modificato = True
                InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)
                Call CompilaGrigliaIvaOFT()
                CalcolaTotaleOFT()
            Else
                MsgBox("Per poter scorporare l'iva devono essere correttamente valorizzati i campi Prezzo e Cod. Iva", MsgBoxStyle.Information)
            End If
        End If

    End Sub

    Private Sub CodiceIvaOFT_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CodiceIvaOFT.MouseUp
        ' Any mouse release on the combo marks the document modified, even when the selection
        ' stays the same.
        Modificato = True
    End Sub

    Private Sub CodiceIvaOFT_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceIvaOFT.SelectedIndexChanged
        ' The guard is set while CaricaRigaOFT fills the combo, so loading a section does not
        ' trigger a save and a recalculation.
        If NonFareSelectChangeCodiceIva = True Then Exit Sub
        InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)
        CompilaGrigliaIvaOFT()
        CalcolaTotaleOFT()
    End Sub

End Class
