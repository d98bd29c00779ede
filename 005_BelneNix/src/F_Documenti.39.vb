' Adds the OFT panel to the document form: the panel is shown when ModelloX is checked, and its
' rows are held in VRigaOFT and edited through the RigaOFT rich-text box. CalcolaTotaleOFT adds
' the row amounts and the collection fees, with or without VAT depending on the IvaInclusa check
' box. For third-party documents it subtracts reverse-charge VAT, then rebuilds the installments.
' Every toolbar handler ends in AggiornatbrOpzioniSelezionate, which syncs the buttons to the
' selection, stores the current row and sets Modificato. IvaInclusa and ComboPrezziIvaInclusa
' update each other behind a guard flag; the other handlers size the totals grids, toggle panels
' and fill the parcel-label globals.
Imports BelneNix.DichiarazioniGenerali
Imports BelneNix.FunzioniGenerali
Imports BelneNix.AccessoDati
Imports BelneNix.F_ScegliArticoli
Imports BelneNix.FunzioniDataBase
Imports BelneNix.FunzioniFatturazione
Imports BelneNix.F_NuovoCliente
Imports BelneNix.F_NuovoFornitore
Imports System.Net.Mime.MediaTypeNames
Imports System.ComponentModel
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Totals the OFT rows into the TotaleOFT label. Rows run from 1 to ScrollBarRigheOFT.Maximum,
    ''' so that scrollbar's maximum must equal the number of rows in VRigaOFT. In VRigaOFT, column 2
    ''' is quantity, column 3 price, column 4 the VAT code and column 5 the row amount.
    ''' </summary>
    Sub CalcolaTotaleOFT()

        Dim Quantita As Double
        Dim Prezzo As Double
        Dim Sconto As String
        Dim IvaInclusaRiga As String

        Dim PrezzoNetto As Double
        Dim TotaleDocumento As Double = 0
        Dim TotaleDocumentoConScheda As Double = 0
        Dim DaTerziOFT As Boolean = Me.DaTerzi.Checked

        Dim TotaleIva As Double
        Dim TotaleDocumentoCorrente As Double
        Dim TotaleDocumentoFinale As Double

        Dim AliquotaIvaScorporoCorrente As String


        ' Row 0 of VRigaOFT is never read: the rows are 1-based.
        For i = 1 To Me.ScrollBarRigheOFT.Maximum
            Quantita = ConvertiInNumero(VRigaOFT(i, 2))
            Prezzo = ConvertiInNumero(VRigaOFT(i, 3))
            ' Although the variable is named Sconto, column 4 is what the code passes to
            ' TrovaValoreCodiceIva, so it is used as the row's VAT code.
            Sconto = VRigaOFT(i, 4)


            If Not IvaInclusa.Checked Then
                IvaInclusaRiga = FormatNumber(ConvertiInNumero(VRigaOFT(i, 5)), g_DecimaliValuta)
            Else
                IvaInclusaRiga = SottraiIva(FormatNumber(ConvertiInNumero(VRigaOFT(i, 5)), g_DecimaliValuta), TrovaValoreCodiceIva(VRigaOFT(i, 4)))
            End If

            ' A row counts only when quantity and price are both non-zero and a VAT code is
            ' present. A row with quantity 0, or with an empty code, adds nothing even if column 5
            ' holds an amount.
            If Not Quantita = 0 And Not Prezzo = 0 And Not Sconto = "" Then
                If Not IvaInclusa.Checked Then
                    ' In VAT-excluded mode, column 5 is the net amount and AggiungiIva turns it
                    ' into a gross one. For example, 100 with a 22% code adds 122 to the total.
                    PrezzoNetto = AggiungiIva(IvaInclusaRiga, TrovaValoreCodiceIva(Sconto))
                    TotaleDocumento = TotaleDocumento + PrezzoNetto

                Else
                    ' In VAT-included mode, column 5 is already gross and is added as it is,
                    ' rounded to g_DecimaliValuta decimals.
                    PrezzoNetto = FormatNumber(ConvertiInNumero(VRigaOFT(i, 5)), g_DecimaliValuta)
                    TotaleDocumento = TotaleDocumento + PrezzoNetto

                End If

            End If
        Next


        ' The collection fees are added after the rows, using their own VAT code from
        ' CodiceIvaSpeseIncasso. A zero or empty fee adds nothing.
        TotaleDocumentoCorrente = ConvertiInNumero(ImportoSpeseIncasso.Text)

        If Not TotaleDocumentoCorrente = 0 Then


            If Not IvaInclusa.Checked Then

                IvaInclusaRiga = TotaleDocumentoCorrente
            Else

                IvaInclusaRiga = SottraiIva(FormatNumber(TotaleDocumentoCorrente, g_DecimaliValuta), TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text))

            End If

            If Not IvaInclusa.Checked Then

                ' In VAT-excluded mode the fee gets its VAT added. In VAT-included mode, the value
                ' left by SottraiIva is added instead.
                TotaleDocumento = TotaleDocumento + AggiungiIva(IvaInclusaRiga, TrovaValoreCodiceIva(CodiceIvaSpeseIncasso.Text))
            Else

                TotaleDocumento = TotaleDocumento + IvaInclusaRiga

            End If
        End If

        ' Only documents marked DaTerzi go through the VAT grid. The column 3 amount of each row
        ' whose VAT class is intra-EU purchase or N6 reverse charge is collected in
        ' TotaleDocumentoConScheda.
        If DaTerziOFT Then

            For i = 0 To GrigliaIvaDocumento.RowCount - 1
                TotaleIva = ConvertiInNumero(GrigliaIvaDocumento.Rows(i).Cells(3).Value)
                TotaleDocumentoFinale = TotaleDocumentoFinale + TotaleIva

                AliquotaIvaScorporoCorrente = TrovaClasseCodiceIva(GrigliaIvaDocumento.Rows(i).Cells(0).FormattedValue)
                If AliquotaIvaScorporoCorrente = "Acq. intra-UE" Or AliquotaIvaScorporoCorrente = "N6 - Acq. rev. charge" Then
                    TotaleDocumentoConScheda = TotaleDocumentoConScheda + TotaleIva

                End If

            Next
        End If

        ' The collected reverse-charge VAT is taken off the displayed total. For example, a total
        ' of 1220 with 220 of such VAT shows as 1000 followed by " €".
        If DaTerziOFT And Not TotaleDocumentoConScheda = 0 Then
            Me.TotaleOFT.Text = FormatNumber(TotaleDocumento - TotaleDocumentoConScheda, g_DecimaliValuta) & " €"
        Else

            Me.TotaleOFT.Text = FormatNumber(TotaleDocumento, g_DecimaliValuta) & " €"
        End If


        ' This runs after TotaleOFT has been written, so the installments are rebuilt on every
        ' recalculation.
        CreaScadenzeSoloImporti()

    End Sub

    ''' <summary>
    ''' WinForms raises MouseUp after Click, so the value stored here is the one after the toggle.
    ''' Boolean.GetHashCode yields 1 for True and 0 for False.
    ''' </summary>
    Private Sub LabelPrezziIvaInclusaOFT_MouseUp(sender As Object, e As MouseEventArgs) Handles LabelPrezziIvaInclusaOFT.MouseUp
        ScriviVarInteger("F_Documenti_IvaInclusaOFT", IvaInclusa.Checked.GetHashCode)
    End Sub

    ''' <summary>
    ''' Toggles price entry mode from the OFT label. The VAT grid is rebuilt before the total,
    ''' because CalcolaTotaleOFT reads GrigliaIvaDocumento.
    ''' </summary>
    Private Sub LabelPrezziIvaInclusaOFT_Click(sender As Object, e As EventArgs) Handles LabelPrezziIvaInclusaOFT.Click
        If Me.IvaInclusa.Checked Then
            Me.IvaInclusa.Checked = False
        Else
            Me.IvaInclusa.Checked = True
        End If
        CompilaGrigliaIvaOFT()
        CalcolaTotaleOFT()
    End Sub

    ''' <summary>
    ''' On entering OFT mode the grid, fields, colours and VAT combo are prepared before the total
    ''' is computed. The panel is then docked under the header and anchored on all sides so it
    ''' resizes with the form.
    ''' </summary>
    Private Sub ModelloX_CheckedChanged(sender As Object, e As EventArgs) Handles ModelloX.CheckedChanged
        If Me.ModelloX.Checked Then
            TrasformaDocumento.Visible = False
            DimensionaGrigliaOFT()
            PulisciCampiRigheOFT()
            ColoraSezioniOFT()
            CaricaComboCodiceIvaOFT()
            CalcolaTotaleOFT()
            Me.PanelOFT.Location = New Point(1, 270)
            ' The size is measured against a 1280x725 design size. A form of exactly that size
            ' gets a 1263x414 panel, and any growth of the form is added to the panel one for one.
            Me.PanelOFT.Size = New Drawing.Size(Me.Width - 1280 + 1263, Me.Height - 725 + 414)
            Me.PanelOFT.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            PanelOFT.Visible = True
        Else
            TrasformaDocumento.Visible = True
            PanelOFT.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' MouseUp runs after CheckedChanged has already switched the panel. Setting PulisciCampiPerOFT
    ''' just around PulisciCampi limits its effect to that one call.
    ''' </summary>
    Private Sub ModelloX_MouseUp(sender As Object, e As MouseEventArgs) Handles ModelloX.MouseUp
        PulisciCampiPerOFT = True
        PulisciCampi()
        PulisciCampiPerOFT = False
        CaricaComboCodiceIvaOFT()
        DimensionaGrigliaOFT()
        PulisciCampiRigheOFT()
        ColoraSezioniOFT()

        ' Focus goes to the OFT subject field or to the first cell of the normal rows grid,
        ' depending on the mode just chosen.
        If ModelloX.Checked Then
            OggettoOFT.Focus()
        Else
            Righe.Focus()
            Righe.CurrentCell = Righe(0, 0)
        End If

    End Sub

    ''' <summary>
    ''' Brings the toolbar buttons in line with the current RichTextBox selection, then saves the
    ''' edited row. SelectionFont is Nothing when the selection mixes fonts. On Error Resume Next
    ''' lets the remaining steps run even when such a property read fails.
    ''' </summary>
    Sub AggiornatbrOpzioniSelezionate()
        On Error Resume Next

        tbrBold.Checked = RigaOFT.SelectionFont.Bold
        tbrItalic.Checked = RigaOFT.SelectionFont.Italic
        tbrUnderline.Checked = RigaOFT.SelectionFont.Underline
        If RigaOFT.SelectionAlignment = HorizontalAlignment.Left Then
            tbrLeft.Checked = True
            tbrCenter.Checked = False
            tbrRight.Checked = False
        End If
        If RigaOFT.SelectionAlignment = HorizontalAlignment.Center Then
            tbrCenter.Checked = True
            tbrLeft.Checked = False
            tbrRight.Checked = False
        End If
        If RigaOFT.SelectionAlignment = HorizontalAlignment.Right Then
            tbrRight.Checked = True
            tbrLeft.Checked = False
            tbrCenter.Checked = False
        End If
        tbrFont.Text = RigaOFT.SelectionFont.Name
        tbrElenchiPuntati.Checked = RigaOFT.SelectionBullet

        ' Without bullets, both indents go back to 0, so a bullet indent set earlier does not stay
        ' on plain text.
        If RigaOFT.SelectionBullet = False Then
            RigaOFT.BulletIndent = 0
            RigaOFT.SelectionIndent = 0
        End If


        ' Every formatting change and every selection change goes back into VRigaOFT at the row
        ' the scrollbar points to, and marks the document modified.
        InserisciRigaInvettoreOFT(ScrollBarRigheOFT.Value)
        Modificato = True


        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Flips only the bold flag and carries over italic and underline. For example, bold plus
    ''' italic becomes italic alone. When the selection mixes fonts, SelectionFont is Nothing and
    ''' only the toolbar is refreshed.
    ''' </summary>
    Private Sub tbrBold_Click(sender As Object, e As EventArgs) Handles tbrBold.Click
        Dim newFontStyle As FontStyle
        If Not RigaOFT.SelectionFont Is Nothing Then
            Dim currentFont As Font
            currentFont = RigaOFT.SelectionFont
            If RigaOFT.SelectionFont.Bold Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Bold
            End If
            If RigaOFT.SelectionFont.Italic Then newFontStyle = newFontStyle Or FontStyle.Italic
            If RigaOFT.SelectionFont.Underline Then newFontStyle = newFontStyle Or FontStyle.Underline

            RigaOFT.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)

        End If
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Same pattern as tbrBold_Click, flipping italic and keeping underline and bold.
    ''' </summary>
    Private Sub tbrItalic_Click(sender As Object, e As EventArgs) Handles tbrItalic.Click
        Dim newFontStyle As FontStyle
        If Not RigaOFT.SelectionFont Is Nothing Then
            Dim currentFont As Font
            currentFont = RigaOFT.SelectionFont
            If RigaOFT.SelectionFont.Italic Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Italic
            End If
            If RigaOFT.SelectionFont.Underline Then newFontStyle = newFontStyle Or FontStyle.Underline
            If RigaOFT.SelectionFont.Bold Then newFontStyle = newFontStyle Or FontStyle.Bold

            RigaOFT.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)

        End If
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Same pattern as tbrBold_Click, flipping underline and keeping italic and bold.
    ''' </summary>
    Private Sub tbrUnderline_Click(sender As Object, e As EventArgs) Handles tbrUnderline.Click
        Dim newFontStyle As FontStyle
        If Not RigaOFT.SelectionFont Is Nothing Then
            Dim currentFont As Font
            currentFont = RigaOFT.SelectionFont
            If RigaOFT.SelectionFont.Underline Then
                newFontStyle = FontStyle.Regular
            Else
                newFontStyle = FontStyle.Underline
            End If
            If RigaOFT.SelectionFont.Italic Then newFontStyle = newFontStyle Or FontStyle.Italic
            If RigaOFT.SelectionFont.Bold Then newFontStyle = newFontStyle Or FontStyle.Bold

            RigaOFT.SelectionFont = New Font(currentFont.FontFamily, currentFont.Size, newFontStyle)

        End If
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' When the selection has mixed fonts, the dialog opens without a preset font. The chosen font
    ''' replaces family, size and style together.
    ''' </summary>
    Private Sub tbrFont_Click(sender As Object, e As EventArgs) Handles tbrFont.Click
        If Not RigaOFT.SelectionFont Is Nothing Then
            FontDialog1.Font = RigaOFT.SelectionFont
        Else
            FontDialog1.Font = Nothing
        End If
        FontDialog1.ShowApply = True
        If FontDialog1.ShowDialog = DialogResult.OK Then
            RigaOFT.SelectionFont = FontDialog1.Font
            tbrFont.Text = FontDialog1.Font.Name
        End If
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The three alignment buttons act as a radio group: setting one clears the other two.
    ''' </summary>
    Private Sub tbrLeft_Click(sender As Object, e As EventArgs) Handles tbrLeft.Click
        RigaOFT.SelectionAlignment = HorizontalAlignment.Left
        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    Private Sub tbrCenter_Click(sender As Object, e As EventArgs) Handles tbrCenter.Click
        RigaOFT.SelectionAlignment = HorizontalAlignment.Center
        tbrCenter.Checked = True
        tbrLeft.Checked = False
        tbrRight.Checked = False
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    Private Sub tbrRight_Click(sender As Object, e As EventArgs) Handles tbrRight.Click
        RigaOFT.SelectionAlignment = HorizontalAlignment.Right
        tbrRight.Checked = True
        tbrLeft.Checked = False
        tbrCenter.Checked = False
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Any exception from the clipboard operation is reported as a disabled function rather than
    ''' passed on.
    ''' </summary>
    Private Sub tbrCopia_Click(sender As Object, e As EventArgs) Handles tbrCopia.Click
        Try
            RigaOFT.Copy()
            AggiornatbrOpzioniSelezionate()
        Catch myException As Exception
            MessageBox.Show("Funzione disabilitata.", "Copia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub tbrTaglia_Click(sender As Object, e As EventArgs) Handles tbrTaglia.Click
        Try
            RigaOFT.Cut()
            Call AggiornatbrOpzioniSelezionate()
        Catch myException As Exception
            MessageBox.Show("Funzione disabilitata.", "Taglia", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub tbrIncolla_Click(sender As Object, e As EventArgs) Handles tbrIncolla.Click
        Try
            RigaOFT.Paste()
            AggiornatbrOpzioniSelezionate()
        Catch myException As Exception
            MessageBox.Show("Funzione disabilitata.", "Incolla", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The dialog starts from the control's overall ForeColor, not from the selection's colour. The
    ''' choice applies only to the selection.
    ''' </summary>
    Private Sub tbrColore_Click(sender As Object, e As EventArgs) Handles tbrColore.Click
        ColorDialog1.Color = RigaOFT.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            RigaOFT.SelectionColor = ColorDialog1.Color
        End If
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' The menu items reuse the toolbar handlers. The arguments passed are placeholders, because
    ''' those handlers do not read sender or e.
    ''' </summary>
    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        Call tbrCopia_Click("", AcceptButton)
    End Sub

    Private Sub IncollaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncollaToolStripMenuItem.Click
        Call tbrIncolla_Click("", AcceptButton)
    End Sub

    Private Sub TagliaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TagliaToolStripMenuItem.Click
        Call tbrTaglia_Click("", AcceptButton)
    End Sub

    ''' <summary>
    ''' Switches bullets for the selection. When they are turned on, NumColPrezzoTotale is used as
    ''' both the bullet indent and the selection indent.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles tbrElenchiPuntati.Click
        If RigaOFT.SelectionBullet Then
            RigaOFT.BulletIndent = 0
            RigaOFT.SelectionIndent = 0
            RigaOFT.SelectionBullet = False
            tbrElenchiPuntati.Checked = False
        Else
            RigaOFT.BulletIndent = NumColPrezzoTotale
            RigaOFT.SelectionIndent = NumColPrezzoTotale
            RigaOFT.SelectionBullet = True
            tbrElenchiPuntati.Checked = True
        End If
        Call AggiornatbrOpzioniSelezionate()
    End Sub

    ''' <summary>
    ''' Drops arrow keys that would move past the edges of the text: Up on the first line, Down on
    ''' the last line, Right at the end and Left at the start. KeyData is compared with no
    ''' modifiers, so Shift combinations still pass.
    ''' </summary>
    Private Sub RigaOFT_KeyDown(sender As Object, e As KeyEventArgs) Handles RigaOFT.KeyDown
        If (RigaOFT.GetLineFromCharIndex(RigaOFT.SelectionStart) = 0 And e.KeyData = Keys.Up) Or
            (RigaOFT.GetLineFromCharIndex(RigaOFT.SelectionStart) = RigaOFT.GetLineFromCharIndex(RigaOFT.TextLength) And e.KeyData = Keys.Down) Or
            (RigaOFT.SelectionStart = RigaOFT.TextLength And e.KeyData = Keys.Right) Or
            (RigaOFT.SelectionStart = 0 And e.KeyData = Keys.Left) Then
            e.Handled = True
        End If
    End Sub

    Private Sub RigaOFT_SelectionChanged(sender As Object, e As EventArgs) Handles RigaOFT.SelectionChanged
        Call AggiornatbrOpzioniSelezionate()

    End Sub

    ''' <summary>
    ''' Resets the toolbar to the control's default font with left alignment and every style off.
    ''' Unlike AggiornatbrOpzioniSelezionate, it does not save the row.
    ''' </summary>
    Sub PulisciSelezioniRichText()
        'reimposto i valori standard per il RichTextBox 
        tbrFont.Text = RigaOFT.Font.Name
        tbrLeft.Checked = True
        tbrCenter.Checked = False
        tbrRight.Checked = False
        tbrBold.Checked = False
        tbrItalic.Checked = False
        tbrUnderline.Checked = False
        tbrElenchiPuntati.Checked = False
    End Sub
    ''' <summary>
    ''' Stores the string in a DataObject under the RTF format and returns what the DataObject gives
    ''' back for that format.
    ''' </summary>
    Private Function COnvertiTextToRTF(RTFtext As String) As String
        Dim data As New DataObject()
        data.SetData(DataFormats.Rtf, RTFtext)
        Return CStr(data.GetData(DataFormats.Rtf))
    End Function

    Private Sub ComboPrezziIvaInclusa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboPrezziIvaInclusa.SelectedIndexChanged

        ' The guard is raised by IvaInclusa_CheckedChanged while it sets the combo text. That
        ' stops this handler from toggling the check box a second time.
        If NonFareSelectIndexChangedComboPrezziIvaInclusa Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        If Me.IvaInclusa.Checked Then
            Me.IvaInclusa.Checked = False
        Else
            Me.IvaInclusa.Checked = True
        End If

        ' The article list shows prices that depend on the mode, so it is reloaded and searched
        ' again only while it is visible.
        If GroupBoxArticoli.Visible Then
            AggiornaGrigliaArticoli()
            CercaInGriglia()
        End If

        ' The columns used in the calculations must be filled before CalcolaTotali, and the info
        ' grid is refreshed with the new totals.
        ValorizzaColonnePerCalcoli()
        CalcolaTotali()
        AggiornaGrigliaInfo()

        ' The mode is saved per document code as 1 or 0, so each document type keeps its own
        ' setting.
        ScriviVarInteger("F_Documenti_IvaInclusa_" & CodiceDocumento.Text, IvaInclusa.Checked.GetHashCode)

        If IvaInclusa.Checked Then
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA INCLUSA", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Attenzione, abilitata modalità di inserimento prezzi: IVA ESCLUSA", MsgBoxStyle.Exclamation)
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Updates captions and headers to match the mode. The combo text is set while the guard flag
    ''' is up, because changing it can raise SelectedIndexChanged.
    ''' </summary>
    Private Sub IvaInclusa_CheckedChanged(sender As Object, e As EventArgs) Handles IvaInclusa.CheckedChanged
        NonFareSelectIndexChangedComboPrezziIvaInclusa = True
        If IvaInclusa.Checked Then
            ComboPrezziIvaInclusa.Text = "Iva Inclusa €"
            ColumnPrezzoTotale.HeaderText = "Tot. Ivato €"

            LabelPrezziIvaInclusaOFT.Text = "Ivato:"
            LabelModalitaPrezzi.Text = Chr(34) & "IVA INCLUSA" & Chr(34)
        Else
            ComboPrezziIvaInclusa.Text = "Imponibile €"
            ColumnPrezzoTotale.HeaderText = "Totale €"

            LabelPrezziIvaInclusaOFT.Text = "Impon.:"
            LabelModalitaPrezzi.Text = Chr(34) & "IVA ESCLUSA" & Chr(34)
        End If
        NonFareSelectIndexChangedComboPrezziIvaInclusa = False

    End Sub

    ''' <summary>
    ''' Runs on the worker thread. The form is passed as a function, so ApriFinestraDaWorker decides
    ''' when the form instance is obtained.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ApriFinestraDaWorker(Me, Function() F_ComunicazioneDataBaseWeb)

    End Sub

    ''' <summary>
    ''' Toggles the parameters box and swaps the open and close icons. The box's width is Width -
    ''' 722, so a 1280-wide form gives the designed 558.
    ''' </summary>
    Private Sub VisualizzaOpzioniDocumento_Click(sender As Object, e As EventArgs) Handles VisualizzaOpzioniDocumento.Click
        If Not GroupBoxParametriDocumento.Visible Then
            GroupBoxParametriDocumento.Location = New Point(497, 54)
            GroupBoxParametriDocumento.Size = New Drawing.Size(Me.Width - 1280 + 558, 217)
            GroupBoxParametriDocumento.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            VisualizzaOpzioniDocumento.Image = ImmagineChiudiParametriDocumento.Image
            GroupBoxParametriDocumento.Visible = True
        Else
            VisualizzaOpzioniDocumento.Image = ImmagineApriParametriDocumento.Image
            GroupBoxParametriDocumento.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Changing tab always closes the parameters box and resets its icon.
    ''' </summary>
    Private Sub TabBancaPagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabBancaPagamento.SelectedIndexChanged
        VisualizzaOpzioniDocumento.Image = ImmagineApriParametriDocumento.Image
        GroupBoxParametriDocumento.Visible = False
    End Sub

    ''' <summary>
    ''' Print options can be changed only for the "A4 - Completo" format; any other format shows a
    ''' message instead.
    ''' </summary>
    Private Sub OpzioniStampaDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        If Not FormatoStampa.Text = "A4 - Completo" Then
            MsgBox("Opzioni di stampa non modificabili per formati diversi da " & Chr(34) & "A4 - Completo" & Chr(34), vbOKOnly)
        Else
            F_OpzioniStampaDocumento.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Fills the global label lines from the recipient fields, then opens the label form modally
    ''' with the notes option hidden.
    ''' </summary>
    Private Sub StampaFoglioAdesivoPerPaccoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StampaFoglioAdesivoPerPaccoToolStripMenuItem.Click

        If RagioneSociale.Text = "" Then
            MsgBox("Attenzione la ragione sociale dell'intestatario del documento dev'essere valorizzata!", MsgBoxStyle.Critical)
        Else

            g_RagioneSocialeEtichettePacchi = RagioneSociale.Text
            g_Riga1EtichettePacchi = Indirizzo.Text


            ' The province is added in brackets only when it is not blank, and a non-empty country
            ' follows after " - ". This gives, for example, "CAP Town (PR) - Country".
            If Not Trim(Provincia.Text) = "" Then
                g_Riga2EtichettePacchi = Cap.Text & " " & Comune.Text & " (" & Provincia.Text & ")"
            Else
                g_Riga2EtichettePacchi = Cap.Text & " " & Comune.Text
            End If

            If Not Stato.Text = "" Then
                g_Riga2EtichettePacchi = g_Riga2EtichettePacchi & " - " & Stato.Text
            End If

            g_Riga3EtichettePacchi = ""
            F_Etichette.StampaNoteEtichettaPacco.Visible = False
            F_Etichette.ShowDialog()


        End If

    End Sub

    ''' <summary>
    ''' These display-only grids clear any selection as soon as it is made. Clearing an empty
    ''' selection raises no further change, so the handlers do not loop.
    ''' </summary>
    Private Sub GrigliaTotaleArticoli_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaTotaliImporti.MouseUp
        GrigliaTotaliImporti.ClearSelection()
    End Sub

    Private Sub GrigliaTotaleArticoli_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaTotaliImporti.SelectionChanged
        GrigliaTotaliImporti.ClearSelection()
    End Sub

    Private Sub GrigliaInfo_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaInfo.MouseUp
        GrigliaInfo.ClearSelection()
    End Sub

    Private Sub GrigliaInfo_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaInfo.SelectionChanged
        GrigliaInfo.ClearSelection()
    End Sub

    Private Sub GrigliaScadenze_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaScadenze.MouseUp
        GrigliaScadenze.ClearSelection()
    End Sub

    Private Sub GrigliaScadenze_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaScadenze.SelectionChanged
        GrigliaScadenze.ClearSelection()
    End Sub

    ''' <summary>
    ''' Rebuilds the amount totals grid from scratch: the data source is detached and the rows
    ''' reduced to 1 before the columns are cleared. It always ends with the two columns and 3 empty
    ''' rows.
    ''' </summary>
    Sub DimensionaGrigliaTotaliImporti()

        GrigliaTotaliImporti.DataSource = Nothing
        GrigliaTotaliImporti.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaTotaliImporti.CurrentCell = Nothing
        GrigliaTotaliImporti.ColumnCount = 0
        GrigliaTotaliImporti.Refresh()

        Dim ColTotaleDoc As DataGridViewTextBoxColumn
        Dim ColImpo As DataGridViewTextBoxColumn

        ColTotaleDoc = New DataGridViewTextBoxColumn
        ColTotaleDoc.HeaderText = "Label"
        ColTotaleDoc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColTotaleDoc.Width = 109

        ColImpo = New DataGridViewTextBoxColumn
        ColImpo.HeaderText = "Totale"
        ColImpo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColImpo.Width = 81
        ColImpo.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        GrigliaTotaliImporti.Columns.Insert(0, ColTotaleDoc)
        GrigliaTotaliImporti.Columns.Insert(1, ColImpo)

        ' Sorting is turned off so that a header click cannot pull labels away from their amounts.
        For i As Integer = 0 To 1
            GrigliaTotaliImporti.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaTotaliImporti.RowCount = 3

    End Sub

    ''' <summary>
    ''' Same reset as DimensionaGrigliaTotaliImporti, but it adds no rows.
    ''' </summary>
    Sub DimensionaGrigliaTotaliQuantita()

        GrigliaTotaliQuantita.DataSource = Nothing
        GrigliaTotaliQuantita.RowCount = 1
        ' Under Mono removing columns below a current cell fails: the cell is released first.
        GrigliaTotaliQuantita.CurrentCell = Nothing
        GrigliaTotaliQuantita.ColumnCount = 0
        GrigliaTotaliQuantita.Refresh()

        ' When Righe has a single row, the grid is left with no columns at all.
        If Righe.RowCount = 1 Then Exit Sub


        Dim ColTotaleDoc As DataGridViewTextBoxColumn
        Dim ColImpo As DataGridViewTextBoxColumn

        ColTotaleDoc = New DataGridViewTextBoxColumn
        ColTotaleDoc.HeaderText = "UM"
        ColTotaleDoc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        ColTotaleDoc.Width = 109

        ColImpo = New DataGridViewTextBoxColumn
        ColImpo.HeaderText = "Totale"
        ColImpo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColImpo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        ColImpo.Width = 81
        ColImpo.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        GrigliaTotaliQuantita.Columns.Insert(0, ColTotaleDoc)
        GrigliaTotaliQuantita.Columns.Insert(1, ColImpo)

        For i As Integer = 0 To 1
            GrigliaTotaliQuantita.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    ''' <summary>
    ''' Quantities are computed first so that CompilaGrigliaTotali works with current values.
    ''' </summary>
    Sub AggiornaGrigliaTotali()
        CalcolaTotaliQuantita()
        CompilaGrigliaTotali()
    End Sub


End Class
