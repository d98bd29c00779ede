' Configures label printing: on load the window fills combo boxes with the installed printers and
' font families, loads the label names and copies the printer chosen on F_StampaEtichetteNEW. It
' then resets every field, creates the default configurations if the name list holds at most one
' entry, and loads the label whose index is in g_IndiceEtichetta when that is set.
' CaricaFormatiEtichette rebuilds four parallel paper-size lists for whatever printer Stampante
' names. After font scaling, the window is locked at its current size.
Partial Public Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Close()
    End Sub

    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        ' Both limits are taken from the already scaled Size, so they must be set after the base
        ' call.
        MinimumSize = Size : MaximumSize = Size
    End Sub

    Private Sub F_StampaEtichetteNEWConfigurazione_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta Then Me.Icon = g_IconaForm

        Text = "BelneNix    -    Configurazione Etichette"


        ' The wait cursor covers all the loading below and is reset only at the end of Load.
        Me.Cursor = Cursors.WaitCursor

        ' Carico L'Elenco delle Stampanti Installate
        CaricaStampanti()

        ' Carico Elenco dei Font Presenti
        CaricaFont()

        ' Carico Elenco delle Configurazioni Etichette
        CaricaNomiEtichette()

        Stampante.Text = F_StampaEtichetteNEW.Stampante.Text

        ' A printer already chosen on the calling form cannot be changed here; an empty one leaves
        ' the combo free.
        If Stampante.Text <> "" Then Stampante.Enabled = False

        ' Pulisco i Campi
        PulisciCampi()

        ' At most one item is treated as having no saved configurations, so the defaults are
        ' created.
        If NomeEtichetta.Items.Count <= 1 Then
            'CREO LE CONFIGURAZIONI DEFAULT PER LE STAMPE ETICHETTE
            CreaConfigurazioniEtichetteDefault()
        End If

        ' SE C'E' IL PARAMETRO INDICE ETICHETTA MI POSIZIONO SU QUELL'INDICE
        If g_IndiceEtichetta <> "" Then
            ' Indice is set before CaricaDatiEtichetta runs, so the index is in place when the
            ' data is loaded.
            Indice.Text = g_IndiceEtichetta

            ' CARICO I DATI DELL'ETICHETTA
            CaricaDatiEtichetta()
        End If


        Me.Cursor = Cursors.Default

    End Sub

    Public Sub CaricaStampanti()
        Dim I As Integer
        Dim PaginaDiProva As New Printing.PageSettings

        Dim InstalledPrinters As Printing.PrinterSettings.StringCollection = Printing.PrinterSettings.InstalledPrinters

        ' The leading blank entry lets Stampante stay empty, which is the state Load checks
        ' against "".
        Stampante.Items.Add("")

        For I = 0 To InstalledPrinters.Count - 1
            Stampante.Items.Add(InstalledPrinters(I))
        Next

    End Sub

    Public Sub CaricaFormatiEtichette()
        Dim Pro As Printing.PaperSize

        CodiceFormatoCarta.Items.Clear()
        FormatoCarta.Items.Clear()
        AreaDiStampaWidth.Items.Clear()
        AreaDiStampaHeight.Items.Clear()

        ' The printer name must be set before PaperSizes is read, or the sizes come from another
        ' printer.
        PrintDocument1.PrinterSettings.PrinterName = Stampante.Text

        Me.Cursor = Cursors.WaitCursor

        ' The four lists are filled in step, so the same index in each describes the same paper
        ' size.
        For Each Pro In PrintDocument1.PrinterSettings.PaperSizes
            CodiceFormatoCarta.Items.Add(Pro.RawKind)
            FormatoCarta.Items.Add(Pro.PaperName)
            ' Width and Height are in hundredths of an inch; a width of 400 gives 400 * 0.295 =
            ' 118.000000 with six decimals.
            AreaDiStampaWidth.Items.Add(FormatNumber(Pro.Width * 0.295, 6))
            AreaDiStampaHeight.Items.Add(FormatNumber(Pro.Height * 0.295, 6))

        Next
        Me.Cursor = Cursors.Default
    End Sub


    Public Sub CaricaFont()
        ' Any failure while listing fonts is skipped and the loop goes on, so the font combos may
        ' end up partly filled.
        On Error Resume Next
        Dim installedFonts As New System.Drawing.Text.InstalledFontCollection()
        Dim fontFamilies() As FontFamily
        Dim fontFamily As FontFamily

        fontFamilies = installedFonts.Families

        For Each fontFamily In fontFamilies
            ' Families with an empty name are left out; each remaining name goes to all five row
            ' font combos.
            If fontFamily.Name <> "" Then
                FontRiga1.Items.Add(fontFamily.Name)
                FontRiga2.Items.Add(fontFamily.Name)
                FontRiga3.Items.Add(fontFamily.Name)
                FontRiga4.Items.Add(fontFamily.Name)
                FontRiga5.Items.Add(fontFamily.Name)

            End If
        Next
        On Error GoTo 0

    End Sub

    Public Sub PulisciCampi()

        Indice.Text = ""

        ' The flag is True only while NomeEtichetta is cleared, so code reading it during that
        ' assignment sees True.
        NonFareSelectChangeNomeEtichetta = True
        NomeEtichetta.Text = ""
        NonFareSelectChangeNomeEtichetta = False

        ' Every row goes back to size 9, Arial, black, not bold, not italic and hidden, with empty
        ' text and position.
        Verticale.Checked = True

        Riga1Verticale.Checked = False
        Riga2Verticale.Checked = False
        Riga3Verticale.Checked = False
        Riga4Verticale.Checked = False
        Riga5Verticale.Checked = False

        Riga1.Text = ""
        DimensioneRiga1.Text = "9"

        Riga2.Text = ""
        DimensioneRiga2.Text = "9"

        Riga3.Text = ""
        DimensioneRiga3.Text = "9"

        Riga4.Text = ""
        DimensioneRiga4.Text = "9"

        Riga5.Text = ""
        DimensioneRiga5.Text = "9"

        GrassettoRiga1.Checked = False
        GrassettoRiga2.Checked = False
        GrassettoRiga3.Checked = False
        GrassettoRiga4.Checked = False
        GrassettoRiga5.Checked = False

        VisualizzaRiga1.Checked = False
        VisualizzaRiga2.Checked = False
        VisualizzaRiga3.Checked = False
        VisualizzaRiga4.Checked = False
        VisualizzaRiga5.Checked = False
        VisualizzaCodiceABarre.Checked = False

        FontRiga1.Text = "Arial"
        FontRiga2.Text = "Arial"
        FontRiga3.Text = "Arial"
        FontRiga4.Text = "Arial"
        FontRiga5.Text = "Arial"


        XRiga1.Text = ""
        XRiga2.Text = ""
        XRiga3.Text = ""
        XRiga4.Text = ""
        XRiga5.Text = ""

        YRiga1.Text = ""
        YRiga2.Text = ""
        YRiga3.Text = ""
        YRiga4.Text = ""
        YRiga5.Text = ""

        ColoreRiga1.BackColor = System.Drawing.Color.Black
        ColoreRiga2.BackColor = System.Drawing.Color.Black
        ColoreRiga3.BackColor = System.Drawing.Color.Black
        ColoreRiga4.BackColor = System.Drawing.Color.Black
        ColoreRiga5.BackColor = System.Drawing.Color.Black


        CorsivoRiga1.Checked = False
        CorsivoRiga2.Checked = False
        CorsivoRiga3.Checked = False
        CorsivoRiga4.Checked = False
        CorsivoRiga5.Checked = False


        CodiceABarre.Text = ""
        ' The barcode fields are cleared as well, with TipoBarcode checked and SoloBarcode
        ' unchecked.
        TipoBarcode.Checked = True

        LarghezzaBarcode.Text = ""
        AltezzaBarcode.Text = ""

        SoloBarcode.Checked = False

        XBarcode.Text = ""
        YBarcode.Text = ""

    End Sub

End Class
