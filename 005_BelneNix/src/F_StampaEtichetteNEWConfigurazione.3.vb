' Builds a label layout of up to five text rows plus one barcode from the form's controls, and
' renders it twice: into a bitmap shown in Anteprima, and onto the printer page in
' PrintDocument1_PrintPage. Both renderers read the same controls: row text, font, size, bold,
' italic, the colour kept in each ColoreRigaN button's BackColor, X/Y offsets and the vertical
' flag. Choosing a printer loads its paper formats, rebuilds PrintDocument1's page settings and
' resizes the preview control, while the orientation buttons swap the printable width and height.
' Keystrokes, colour picks and orientation clicks call AggiornaAnteprima so the bitmap follows the
' inputs.
Imports System.Drawing.Printing

Partial Public Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Redraws the whole preview from scratch into a new bitmap the size of Anteprima. Each row and
    ''' the barcode are placed at Val(text) divided by ValoreMMPixelAnteprima, so an empty or
    ''' non-numeric offset becomes 0 and draws at the top-left corner.
    ''' </summary>
    Sub AggiornaAnteprima()
        ' With Resume Next, a failing step is skipped and drawing continues with the next row. If
        ' CreateFont returns Nothing (for example when the size is 0), only that row is lost and
        ' the rest of the preview still appears.
        On Error Resume Next
        Dim bm As New Bitmap(Me.Anteprima.Width, Me.Anteprima.Height)
        Dim gr As Graphics = Graphics.FromImage(bm)
        ' Used only for rows whose RigaNVerticale box is checked; horizontal rows use the
        ' DrawString overload without a format.
        Dim format As StringFormat = New StringFormat(StringFormatFlags.DirectionVertical) ' Allinea il testo verticalmente
        ' The five brushes take their colours from the ColoreRigaN buttons' BackColor, which is
        ' where the colour picker handlers store each row's chosen colour.
        Dim sfRiga1 As New SolidBrush(ColoreRiga1.BackColor)
        Dim sfRiga2 As New SolidBrush(ColoreRiga2.BackColor)
        Dim sfRiga3 As New SolidBrush(ColoreRiga3.BackColor)
        Dim sfRiga4 As New SolidBrush(ColoreRiga4.BackColor)
        Dim sfRiga5 As New SolidBrush(ColoreRiga5.BackColor)
        ' The bitmap starts transparent, so it is painted white first to make the preview look
        ' like a blank label.
        gr.FillRectangle(Brushes.White, gr.ClipBounds)
        If VisualizzaRiga1.Checked Then
            If Riga1Verticale.Checked Then
                ' Unlike printing, the preview font size is ConvertiInNumero of the size text
                ' scaled by ValoreCaratteriAnteprima, then truncated by Int. The preview text
                ' therefore shrinks or grows with the same factor used to scale the layout.
                gr.DrawString(Riga1.Text, CreateFont(FontRiga1.Text, Int(ConvertiInNumero(DimensioneRiga1.Text) * ValoreCaratteriAnteprima), GrassettoRiga1.Checked, CorsivoRiga1.Checked, 0), sfRiga1, Val(XRiga1.Text) / ValoreMMPixelAnteprima, Val(YRiga1.Text) / ValoreMMPixelAnteprima, format)
            Else
                gr.DrawString(Riga1.Text, CreateFont(FontRiga1.Text, Int(ConvertiInNumero(DimensioneRiga1.Text) * ValoreCaratteriAnteprima), GrassettoRiga1.Checked, CorsivoRiga1.Checked, 0), sfRiga1, Val(XRiga1.Text) / ValoreMMPixelAnteprima, Val(YRiga1.Text) / ValoreMMPixelAnteprima)
            End If
        End If
        If VisualizzaRiga2.Checked Then
            If Riga2Verticale.Checked Then
                gr.DrawString(Riga2.Text, CreateFont(FontRiga2.Text, Int(ConvertiInNumero(DimensioneRiga2.Text) * ValoreCaratteriAnteprima), GrassettoRiga2.Checked, CorsivoRiga2.Checked, 0), sfRiga2, Val(XRiga2.Text) / ValoreMMPixelAnteprima, Val(YRiga2.Text) / ValoreMMPixelAnteprima, format)
            Else
                gr.DrawString(Riga2.Text, CreateFont(FontRiga2.Text, Int(ConvertiInNumero(DimensioneRiga2.Text) * ValoreCaratteriAnteprima), GrassettoRiga2.Checked, CorsivoRiga2.Checked, 0), sfRiga2, Val(XRiga2.Text) / ValoreMMPixelAnteprima, Val(YRiga2.Text) / ValoreMMPixelAnteprima)
            End If
        End If
        If VisualizzaRiga3.Checked Then
            If Riga3Verticale.Checked Then
                gr.DrawString(Riga3.Text, CreateFont(FontRiga3.Text, Int(ConvertiInNumero(DimensioneRiga3.Text) * ValoreCaratteriAnteprima), GrassettoRiga3.Checked, CorsivoRiga3.Checked, 0), sfRiga3, Val(XRiga3.Text) / ValoreMMPixelAnteprima, Val(YRiga3.Text) / ValoreMMPixelAnteprima, format)
            Else
                gr.DrawString(Riga3.Text, CreateFont(FontRiga3.Text, Int(ConvertiInNumero(DimensioneRiga3.Text) * ValoreCaratteriAnteprima), GrassettoRiga3.Checked, CorsivoRiga3.Checked, 0), sfRiga3, Val(XRiga3.Text) / ValoreMMPixelAnteprima, Val(YRiga3.Text) / ValoreMMPixelAnteprima)
            End If
        End If
        If VisualizzaRiga4.Checked Then
            If Riga4Verticale.Checked Then
                gr.DrawString(Riga4.Text, CreateFont(FontRiga4.Text, Int(ConvertiInNumero(DimensioneRiga4.Text) * ValoreCaratteriAnteprima), GrassettoRiga4.Checked, CorsivoRiga4.Checked, 0), sfRiga4, Val(XRiga4.Text) / ValoreMMPixelAnteprima, Val(YRiga4.Text) / ValoreMMPixelAnteprima, format)
            Else
                gr.DrawString(Riga4.Text, CreateFont(FontRiga4.Text, Int(ConvertiInNumero(DimensioneRiga4.Text) * ValoreCaratteriAnteprima), GrassettoRiga4.Checked, CorsivoRiga4.Checked, 0), sfRiga4, Val(XRiga4.Text) / ValoreMMPixelAnteprima, Val(YRiga4.Text) / ValoreMMPixelAnteprima)
            End If
        End If
        If VisualizzaRiga5.Checked Then
            If Riga5Verticale.Checked Then
                gr.DrawString(Riga5.Text, CreateFont(FontRiga5.Text, Int(ConvertiInNumero(DimensioneRiga5.Text) * ValoreCaratteriAnteprima), GrassettoRiga5.Checked, CorsivoRiga5.Checked, 0), sfRiga5, Val(XRiga5.Text) / ValoreMMPixelAnteprima, Val(YRiga5.Text) / ValoreMMPixelAnteprima, format)
            Else
                gr.DrawString(Riga5.Text, CreateFont(FontRiga5.Text, Int(ConvertiInNumero(DimensioneRiga5.Text) * ValoreCaratteriAnteprima), GrassettoRiga5.Checked, CorsivoRiga5.Checked, 0), sfRiga5, Val(XRiga5.Text) / ValoreMMPixelAnteprima, Val(YRiga5.Text) / ValoreMMPixelAnteprima)
            End If
        End If
        ' The barcode is skipped when its checkbox is off or the text is empty; both operands of
        ' And are always evaluated.
        If VisualizzaCodiceABarre.Checked And CodiceABarre.Text <> "" Then
            Dim punto As Point = New Point
            Dim writer = New ZXing.BarcodeWriter()
            ' TipoBarcode checked selects a linear CODE_128 symbol; unchecked produces a QR code
            ' from the same text.
            If TipoBarcode.Checked Then
                writer.Format = ZXing.BarcodeFormat.CODE_128
            Else
                writer.Format = ZXing.BarcodeFormat.QR_CODE
            End If
            ' Width and height are only forced when their boxes have text; otherwise ZXing chooses
            ' its own size for the content. The Double result is converted to the Integer option
            ' when assigned.
            If LarghezzaBarcode.Text <> "" Then writer.Options.Width = Val(LarghezzaBarcode.Text) / ValoreMMPixelAnteprima
            If AltezzaBarcode.Text <> "" Then writer.Options.Height = Val(AltezzaBarcode.Text) / ValoreMMPixelAnteprima
            ' PureBarcode set to True makes ZXing render the symbol without the human-readable
            ' text line under it.
            writer.Options.PureBarcode = SoloBarcode.Checked
            ' Point.X and Point.Y are Integers, so each Double offset is rounded when assigned,
            ' for example 10 / 4 = 2.5 becomes 2.
            punto.X = Val(XBarcode.Text) / ValoreMMPixelAnteprima
            punto.Y = Val(YBarcode.Text) / ValoreMMPixelAnteprima
            ' The generated image is kept in the AnteprimaBarcode control and drawn from there. If
            ' the text is only spaces, Write is not called and the image already in
            ' AnteprimaBarcode is drawn; if it holds none, DrawImage fails and Resume Next skips
            ' it.
            If Trim(CodiceABarre.Text) <> "" Then AnteprimaBarcode.Image = writer.Write(CodiceABarre.Text)
            gr.DrawImage(AnteprimaBarcode.Image, punto)
        End If
        ' The bitmap is assigned only after everything is drawn, so the visible preview changes in
        ' one step.
        Anteprima.Image = bm
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Combines the three flags into one FontStyle by Or-ing them onto Regular; for example bold
    ''' and italic give Bold Or Italic. Every caller in this file passes 0 for isStrikeout, which
    ''' converts to False.
    ''' </summary>
    Function CreateFont(ByVal fontName As String, ByVal fontSize As Integer, ByVal isBold As Boolean, ByVal isItalic As Boolean, ByVal isStrikeout As Boolean) As Font
        On Error Resume Next
        Dim stileFont As FontStyle = System.Drawing.FontStyle.Regular
        If isBold Then
            stileFont = stileFont Or System.Drawing.FontStyle.Bold
        End If
        If isItalic Then
            stileFont = stileFont Or System.Drawing.FontStyle.Italic
        End If
        If isStrikeout Then
            stileFont = stileFont Or System.Drawing.FontStyle.Strikeout
        End If
        ' Font throws when the size is 0 or negative, for example when the size box is empty and
        ' Val gives 0. Resume Next then continues at Return and the function returns Nothing.
        Dim f As New Font(fontName, fontSize, stileFont)
        Return f
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' The button's own BackColor is the stored colour for row 1. The dialog opens on that colour,
    ''' and the preview is redrawn only when the user confirms with OK.
    ''' </summary>
    Private Sub ColoreRiga1_Click(sender As Object, e As EventArgs) Handles ColoreRiga1.Click
        Dim ColorDialog1 = New ColorDialog
        ColorDialog1.Color = ColoreRiga1.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColoreRiga1.BackColor = ColorDialog1.Color
            AggiornaAnteprima()
        End If
    End Sub

    Private Sub ColoreRiga2_Click(sender As Object, e As EventArgs) Handles ColoreRiga2.Click
        Dim ColorDialog1 = New ColorDialog
        ColorDialog1.Color = ColoreRiga2.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColoreRiga2.BackColor = ColorDialog1.Color
            AggiornaAnteprima()
        End If
    End Sub

    Private Sub ColoreRiga3_Click(sender As Object, e As EventArgs) Handles ColoreRiga3.Click
        Dim ColorDialog1 = New ColorDialog
        ColorDialog1.Color = ColoreRiga3.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColoreRiga3.BackColor = ColorDialog1.Color
            AggiornaAnteprima()
        End If
    End Sub

    Private Sub ColoreRiga4_Click(sender As Object, e As EventArgs) Handles ColoreRiga4.Click
        Dim ColorDialog1 = New ColorDialog
        ColorDialog1.Color = ColoreRiga4.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColoreRiga4.BackColor = ColorDialog1.Color
            AggiornaAnteprima()
        End If
    End Sub

    Private Sub ColoreRiga5_Click(sender As Object, e As EventArgs) Handles ColoreRiga5.Click
        Dim ColorDialog1 = New ColorDialog
        ColorDialog1.Color = ColoreRiga5.BackColor
        If ColorDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ColoreRiga5.BackColor = ColorDialog1.Color
            AggiornaAnteprima()
        End If
    End Sub

    ''' <summary>
    ''' Only resizes the Anteprima control from the two size boxes; it does not redraw the preview.
    ''' For example, 50 / 0.2646 ≈ 188.96, and assigning that to the Integer Width gives 189.
    ''' Non-numeric text gives 0 through Val.
    ''' </summary>
    Sub AggiornaGraficaAnteprima()
        On Error Resume Next
        Anteprima.Width = Val(LarghezzaAnteprima.Text) / 0.2646
        Anteprima.Height = Val(AltezzaAnteprima.Text) / 0.2646
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Shares its logic with Orizzontale_CheckedChanged and reads only Orizzontale.Checked, so
    ''' whichever handler fires gives the same result. Nothing happens until a printer has been
    ''' chosen.
    ''' </summary>
    Private Sub Verticale_CheckedChanged(sender As Object, e As EventArgs) Handles Verticale.CheckedChanged
        If Stampante.Text = "" Then Exit Sub
        ' In landscape the printable area's height becomes the preview width and its width becomes
        ' the preview height; in portrait they are copied as they are.
        If Orizzontale.Checked Then
            LarghezzaAnteprima.Text = AreaDiStampaHeight.Text
            AltezzaAnteprima.Text = AreaDiStampaWidth.Text
        Else
            LarghezzaAnteprima.Text = AreaDiStampaWidth.Text
            AltezzaAnteprima.Text = AreaDiStampaHeight.Text
        End If
        AggiornaGraficaAnteprima()
    End Sub

    ''' <summary>
    ''' Same as Verticale_CheckedChanged; it swaps or restores the preview dimensions from the
    ''' printable area and then resizes the preview control.
    ''' </summary>
    Private Sub Orizzontale_CheckedChanged(sender As Object, e As EventArgs) Handles Orizzontale.CheckedChanged
        If Stampante.Text = "" Then Exit Sub
        If Orizzontale.Checked Then
            LarghezzaAnteprima.Text = AreaDiStampaHeight.Text
            AltezzaAnteprima.Text = AreaDiStampaWidth.Text
        Else
            LarghezzaAnteprima.Text = AreaDiStampaWidth.Text
            AltezzaAnteprima.Text = AreaDiStampaHeight.Text
        End If
        AggiornaGraficaAnteprima()
    End Sub

    ''' <summary>
    ''' Prints one page with the same layout as the preview. Offsets are divided by
    ''' ValoreMMPixelStampa instead of ValoreMMPixelAnteprima, and the font size comes directly from
    ''' Val of the size box. There is no error handler here, so a failing step raises an exception
    ''' from the print call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim formatStampa As StringFormat = New StringFormat(StringFormatFlags.DirectionVertical) ' Allinea il testo verticalmente
        Dim sfRiga1 As New SolidBrush(ColoreRiga1.BackColor)
        Dim sfRiga2 As New SolidBrush(ColoreRiga2.BackColor)
        Dim sfRiga3 As New SolidBrush(ColoreRiga3.BackColor)
        Dim sfRiga4 As New SolidBrush(ColoreRiga4.BackColor)
        Dim sfRiga5 As New SolidBrush(ColoreRiga5.BackColor)
        If VisualizzaRiga1.Checked Then
            If Riga1Verticale.Checked Then
                ' Val returns a Double that becomes CreateFont's Integer size, which rounds to the
                ' nearest even number on a .5 tie: "10.5" gives 10 and "11.5" gives 12. The
                ' preview instead truncates its scaled size with Int.
                e.Graphics.DrawString(Riga1.Text, CreateFont(FontRiga1.Text, Val(DimensioneRiga1.Text), GrassettoRiga1.Checked, CorsivoRiga1.Checked, 0), sfRiga1, Val(XRiga1.Text) / ValoreMMPixelStampa, Val(YRiga1.Text) / ValoreMMPixelStampa, formatStampa)
            Else
                e.Graphics.DrawString(Riga1.Text, CreateFont(FontRiga1.Text, Val(DimensioneRiga1.Text), GrassettoRiga1.Checked, CorsivoRiga1.Checked, 0), sfRiga1, Val(XRiga1.Text) / ValoreMMPixelStampa, Val(YRiga1.Text) / ValoreMMPixelStampa)
            End If

        End If
        If VisualizzaRiga2.Checked Then
            If Riga2Verticale.Checked Then
                e.Graphics.DrawString(Riga2.Text, CreateFont(FontRiga2.Text, Val(DimensioneRiga2.Text), GrassettoRiga2.Checked, CorsivoRiga2.Checked, 0), sfRiga2, Val(XRiga2.Text) / ValoreMMPixelStampa, Val(YRiga2.Text) / ValoreMMPixelStampa, formatStampa)
            Else
                e.Graphics.DrawString(Riga2.Text, CreateFont(FontRiga2.Text, Val(DimensioneRiga2.Text), GrassettoRiga2.Checked, CorsivoRiga2.Checked, 0), sfRiga2, Val(XRiga2.Text) / ValoreMMPixelStampa, Val(YRiga2.Text) / ValoreMMPixelStampa)
            End If
        End If
        If VisualizzaRiga3.Checked Then
            If Riga3Verticale.Checked Then
                e.Graphics.DrawString(Riga3.Text, CreateFont(FontRiga3.Text, Val(DimensioneRiga3.Text), GrassettoRiga3.Checked, CorsivoRiga3.Checked, 0), sfRiga3, Val(XRiga3.Text) / ValoreMMPixelStampa, Val(YRiga3.Text) / ValoreMMPixelStampa, formatStampa)
            Else
                e.Graphics.DrawString(Riga3.Text, CreateFont(FontRiga3.Text, Val(DimensioneRiga3.Text), GrassettoRiga3.Checked, CorsivoRiga3.Checked, 0), sfRiga3, Val(XRiga3.Text) / ValoreMMPixelStampa, Val(YRiga3.Text) / ValoreMMPixelStampa)
            End If
        End If
        If VisualizzaRiga4.Checked Then
            If Riga4Verticale.Checked Then
                e.Graphics.DrawString(Riga4.Text, CreateFont(FontRiga4.Text, Val(DimensioneRiga4.Text), GrassettoRiga4.Checked, CorsivoRiga4.Checked, 0), sfRiga4, Val(XRiga4.Text) / ValoreMMPixelStampa, Val(YRiga4.Text) / ValoreMMPixelStampa, formatStampa)
            Else
                e.Graphics.DrawString(Riga4.Text, CreateFont(FontRiga4.Text, Val(DimensioneRiga4.Text), GrassettoRiga4.Checked, CorsivoRiga4.Checked, 0), sfRiga4, Val(XRiga4.Text) / ValoreMMPixelStampa, Val(YRiga4.Text) / ValoreMMPixelStampa)
            End If
        End If
        If VisualizzaRiga5.Checked Then
            If Riga5Verticale.Checked Then
                e.Graphics.DrawString(Riga5.Text, CreateFont(FontRiga5.Text, Val(DimensioneRiga5.Text), GrassettoRiga5.Checked, CorsivoRiga5.Checked, 0), sfRiga5, Val(XRiga5.Text) / ValoreMMPixelStampa, Val(YRiga5.Text) / ValoreMMPixelStampa, formatStampa)
            Else
                e.Graphics.DrawString(Riga5.Text, CreateFont(FontRiga5.Text, Val(DimensioneRiga5.Text), GrassettoRiga5.Checked, CorsivoRiga5.Checked, 0), sfRiga5, Val(XRiga5.Text) / ValoreMMPixelStampa, Val(YRiga5.Text) / ValoreMMPixelStampa)
            End If
        End If
        ' Builds the barcode exactly as the preview does, but scaled with ValoreMMPixelStampa. Its
        ' output also replaces the image shown in AnteprimaBarcode.
        If VisualizzaCodiceABarre.Checked And CodiceABarre.Text <> "" Then
            Dim punto As Point = New Point
            Dim writer = New ZXing.BarcodeWriter()
            If TipoBarcode.Checked Then
                writer.Format = ZXing.BarcodeFormat.CODE_128
            Else
                writer.Format = ZXing.BarcodeFormat.QR_CODE
            End If
            If LarghezzaBarcode.Text <> "" Then writer.Options.Width = Val(LarghezzaBarcode.Text) / ValoreMMPixelStampa
            If AltezzaBarcode.Text <> "" Then writer.Options.Height = Val(AltezzaBarcode.Text) / ValoreMMPixelStampa
            writer.Options.PureBarcode = SoloBarcode.Checked
            punto.X = Val(XBarcode.Text) / ValoreMMPixelStampa
            punto.Y = Val(YBarcode.Text) / ValoreMMPixelStampa
            ' If the text is only spaces, no new image is generated and the last image in
            ' AnteprimaBarcode is printed instead.
            If Trim(CodiceABarre.Text) <> "" Then AnteprimaBarcode.Image = writer.Write(CodiceABarre.Text)
            e.Graphics.DrawImage(AnteprimaBarcode.Image, punto)
        End If
    End Sub

    ''' <summary>
    ''' The steps run in order. The paper list is emptied and reloaded, and the printer name is set
    ''' before DefaultPageSettings is read, so the paper name shown belongs to the newly chosen
    ''' printer. The page settings are then rebuilt and the preview is resized from the copied area
    ''' values.
    ''' </summary>
    Private Sub Stampante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Stampante.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        FormatoCarta.Items.Clear()
        ' An empty selection clears the preview size boxes, disables the format and label name
        ' groups, and hides the preview.
        If Stampante.Text <> "" Then
            CaricaFormatiEtichette()
            GroupBoxFormatoCarta.Enabled = True
            GroupBoxNomeEtichetta.Enabled = True
            PrintDocument1.PrinterSettings.PrinterName = Stampante.Text
            FormatoCarta.Text = PrintDocument1.DefaultPageSettings.PaperSize.PaperName
            AggiornaParametriTipoCarta()
            AggiornaGraficaAnteprima()
            Anteprima.Visible = True
            NomeEtichetta.Focus()
        Else
            LarghezzaAnteprima.Text = ""
            AltezzaAnteprima.Text = ""
            GroupBoxFormatoCarta.Enabled = False
            GroupBoxNomeEtichetta.Enabled = False
            Anteprima.Visible = False
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Builds a new PaperSize named after FormatoCarta and installs it as PrintDocument1's default
    ''' page settings. It then copies the printable area into the preview size boxes, swapping width
    ''' and height in landscape.
    ''' </summary>
    Sub AggiornaParametriTipoCarta()
        Dim PS As PageSettings = New PageSettings()
        Dim PaperSize As PaperSize = New PaperSize()
        PaperSize.PaperName = FormatoCarta.Text
        ' The paper size is derived from Anteprima's current pixel size divided by
        ' ValoreCaratteriAnteprima, swapped in landscape. When called from
        ' Stampante_SelectedIndexChanged, Anteprima still has the size it had before
        ' AggiornaGraficaAnteprima runs.
        If Orizzontale.Checked Then
            PaperSize.Width = CInt(Anteprima.Height / ValoreCaratteriAnteprima)
            PaperSize.Height = CInt(Anteprima.Width / ValoreCaratteriAnteprima)
        Else
            PaperSize.Width = CInt(Anteprima.Width / ValoreCaratteriAnteprima)
            PaperSize.Height = CInt(Anteprima.Height / ValoreCaratteriAnteprima)
        End If
        ' RawKind is set only when a format code is present. The text is converted to an Integer
        ' implicitly, so non-numeric text throws here.
        If CodiceFormatoCarta.Text <> "" Then PaperSize.RawKind = CodiceFormatoCarta.Text
        PS.PaperSize = PaperSize
        PrintDocument1.DefaultPageSettings = PS
        If Orizzontale.Checked Then
            LarghezzaAnteprima.Text = AreaDiStampaHeight.Text
            AltezzaAnteprima.Text = AreaDiStampaWidth.Text
        Else
            LarghezzaAnteprima.Text = AreaDiStampaWidth.Text
            AltezzaAnteprima.Text = AreaDiStampaHeight.Text
        End If
    End Sub

    ''' <summary>
    ''' Orientation changes resize the preview in CheckedChanged, and the redraw is tied to the
    ''' mouse release here. Changing orientation from the keyboard resizes the control without
    ''' calling AggiornaAnteprima.
    ''' </summary>
    Private Sub Verticale_MouseUp(sender As Object, e As MouseEventArgs) Handles Verticale.MouseUp
        AggiornaAnteprima()
    End Sub

    Private Sub Orizzontale_MouseUp(sender As Object, e As MouseEventArgs) Handles Orizzontale.MouseUp
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' Every key release in an offset box redraws the whole preview, so the label follows each
    ''' keystroke.
    ''' </summary>
    Private Sub XRiga1_KeyUp(sender As Object, e As KeyEventArgs) Handles XRiga1.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub XRiga2_KeyUp(sender As Object, e As KeyEventArgs) Handles XRiga2.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub XRiga3_KeyUp(sender As Object, e As KeyEventArgs) Handles XRiga3.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub XRiga4_KeyUp(sender As Object, e As KeyEventArgs) Handles XRiga4.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub XRiga5_KeyUp(sender As Object, e As KeyEventArgs) Handles XRiga5.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub YRiga1_KeyUp(sender As Object, e As KeyEventArgs) Handles YRiga1.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub YRiga2_KeyUp(sender As Object, e As KeyEventArgs) Handles YRiga2.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub YRiga3_KeyUp(sender As Object, e As KeyEventArgs) Handles YRiga3.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub YRiga4_KeyUp(sender As Object, e As KeyEventArgs) Handles YRiga4.KeyUp
        AggiornaAnteprima()
    End Sub

    Private Sub YRiga5_KeyUp(sender As Object, e As KeyEventArgs) Handles YRiga5.KeyUp
        AggiornaAnteprima()
    End Sub

    ''' <summary>
    ''' On leaving the box, the text is replaced by its numeric value: "12abc" becomes "12" and an
    ''' empty box becomes "0".
    ''' </summary>
    Private Sub XRiga1_LostFocus(sender As Object, e As EventArgs) Handles XRiga1.LostFocus
        XRiga1.Text = Val(XRiga1.Text)
    End Sub

    Private Sub XRiga2_LostFocus(sender As Object, e As EventArgs) Handles XRiga2.LostFocus
        XRiga2.Text = Val(XRiga2.Text)
    End Sub

    Private Sub XRiga3_LostFocus(sender As Object, e As EventArgs) Handles XRiga3.LostFocus
        XRiga3.Text = Val(XRiga3.Text)
    End Sub

    Private Sub XRiga4_LostFocus(sender As Object, e As EventArgs) Handles XRiga4.LostFocus
        XRiga4.Text = Val(XRiga4.Text)
    End Sub

    Private Sub XRiga5_LostFocus(sender As Object, e As EventArgs) Handles XRiga5.LostFocus
        XRiga5.Text = Val(XRiga5.Text)
    End Sub

    Private Sub YRiga1_LostFocus(sender As Object, e As EventArgs) Handles YRiga1.LostFocus
        YRiga1.Text = Val(YRiga1.Text)
    End Sub

    Private Sub YRiga2_LostFocus(sender As Object, e As EventArgs) Handles YRiga2.LostFocus
        YRiga2.Text = Val(YRiga2.Text)
    End Sub

    Private Sub YRiga3_LostFocus(sender As Object, e As EventArgs) Handles YRiga3.LostFocus
        YRiga3.Text = Val(YRiga3.Text)
    End Sub

    Private Sub YRiga4_LostFocus(sender As Object, e As EventArgs) Handles YRiga4.LostFocus
        YRiga4.Text = Val(YRiga4.Text)
    End Sub

    Private Sub YRiga5_LostFocus(sender As Object, e As EventArgs) Handles YRiga5.LostFocus
        YRiga5.Text = Val(YRiga5.Text)
    End Sub

    ''' <summary>
    ''' Normalises the preview width text the same way as the offset boxes, but does not resize or
    ''' redraw the preview.
    ''' </summary>
    Private Sub LarghezzaAnteprima_LostFocus(sender As Object, e As EventArgs) Handles LarghezzaAnteprima.LostFocus
        LarghezzaAnteprima.Text = Val(LarghezzaAnteprima.Text)
    End Sub

End Class
