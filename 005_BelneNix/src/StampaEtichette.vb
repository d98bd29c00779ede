''' <summary>
''' Builds a sheet of labels when the report starts. It reads layout settings and a grid of articles
''' from the F_StampaEtichette form, then adds barcode and text controls at computed positions
''' inside the GroupHeader1 section. Labels fill a grid of columns and rows on each page, starting
''' at a chosen first row and column on page one, and each grid row is repeated as many times as its
''' quantity cell says. GroupHeader1 is stretched so it spans every page, and later pages are
''' reached by shifting the vertical origin down. MaxPages is then set to the computed page count,
''' and the other event handlers are empty.
''' </summary>
Public Class StampaEtichette
    ''' <summary>
    ''' Empty handler; all layout work happens in ReportStart.
    ''' </summary>
    Private Sub StampaEtichette_PageStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PageStart

    End Sub

    Private Sub StampaEtichette_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' W is the current zero-based column and PrimaEtichetta the current zero-based row index.
        ' Z counts the grid cells left empty before the first label.
        Dim I, W, Z, PrimaEtichetta As Integer
        Dim RigaPrecedente, NumEtichetta, Newpage, NumeroPagine As Integer
        Dim TopManiera As Single
        Dim SpostaRigaTop, SpostaVerso, Trovato As Boolean
        Dim Spostamento, BarcodeLargPag, BarcodeALtPag, TotaleHeightGruppo As Double
        Dim XMarginpDF, YmarginPDF, DistanzaLarg, DistanzaAlt, Larg, Alt As Double
        Dim EtichettePerPagina As Integer


        ' Form values are divided by 10, so every length from here on is in centimetres, the unit
        ' CmToInch expects when placing controls.
        XMarginpDF = Val(F_StampaEtichette.MargineSinistro.Text) / 10 ' in mm
        YmarginPDF = Val(F_StampaEtichette.MargineSuperiore.Text) / 10

        DistanzaLarg = Val(F_StampaEtichette.DistanzaTraColonne.Text) / 10
        DistanzaAlt = Val(F_StampaEtichette.DistanzaTraRighe.Text) / 10

        Dim NumeroEtichetteDaStampare As Integer = ConvertiInNumero(F_StampaEtichette.LabelEtichetteDaStampare.Text)
        ' Page capacity is columns times rows; it drives both the page count and the page-break
        ' test further down.
        EtichettePerPagina = Val(F_StampaEtichette.NumeroColonne.Text) * Val(F_StampaEtichette.NumeroRighe.Text)

        ' Page height and width in centimetres, the same unit as the margins; label width and
        ' height are derived from them.
        BarcodeALtPag = 29.7    '842 / 2
        BarcodeLargPag = 21     '595 / 2

        ' Keeps the designed header height so it can be multiplied by the page count below.
        TopManiera = Me.GroupHeader1.Height
        If NumeroEtichetteDaStampare = 0 Then
        Else

            SpostaVerso = False
            SpostaRigaTop = True
            PrimaEtichetta = 0
            W = 0
            Spostamento = 0
            NumEtichetta = 0
            Newpage = 1
            Larg = 0
            Alt = 0

            ' A first-label row or column beyond the grid falls back to 1, each coordinate on its
            ' own.
            If Val(F_StampaEtichette.NumeroRigaPrimaEtichetta.Text) > Val(F_StampaEtichette.NumeroRighe.Text) Then
                F_StampaEtichette.NumeroRigaPrimaEtichetta.Text = "1"
            End If
            If Val(F_StampaEtichette.NumeroColonnaPrimaEtichetta.Text) > Val(F_StampaEtichette.NumeroColonne.Text) Then
                F_StampaEtichette.NumeroColonnaPrimaEtichetta.Text = "1"
            End If

            W = Val(F_StampaEtichette.NumeroColonnaPrimaEtichetta.Text) - 1
            PrimaEtichetta = Val(F_StampaEtichette.NumeroRigaPrimaEtichetta.Text) - 1

            ' Counts row by row the cells before the first label. For example, with 3 columns and
            ' the first label at row 2, column 2, row 1 adds 3 and row 2 adds 1, so Z = 4. Trovato
            ' stops both loops.
            For J As Double = 1 To Val(F_StampaEtichette.NumeroRighe.Text)
                If Trovato = True Then
                    Exit For
                End If
                For Y As Double = 1 To Val(F_StampaEtichette.NumeroColonne.Text)
                    If Y = Val(F_StampaEtichette.NumeroColonnaPrimaEtichetta.Text) And J = Val(F_StampaEtichette.NumeroRigaPrimaEtichetta.Text) Then
                        Trovato = True
                        Exit For
                    Else
                        Z = Z + 1
                    End If
                Next Y
            Next J
            ' Starting at row 1, column 1 leaves no cells empty.
            If Val(F_StampaEtichette.NumeroRigaPrimaEtichetta.Text) = 1 And Val(F_StampaEtichette.NumeroColonnaPrimaEtichetta.Text) = 1 Then
                Z = 0
            End If
            ' Rounds (labels + skipped cells) / capacity up to whole pages. For example, 10 labels
            ' with Z = 4 and 12 per page gives 14/12 ≈ 1.17, so 2 pages.
            If Val((NumeroEtichetteDaStampare + Z) / EtichettePerPagina) > Int(Val((NumeroEtichetteDaStampare + Z) / EtichettePerPagina)) Then
                NumeroPagine = Int(Val((NumeroEtichetteDaStampare + Z) / EtichettePerPagina)) + 1 '**Mancava o era sbagliato il numero delle pagine
            Else
                NumeroPagine = Int(Val((NumeroEtichetteDaStampare + Z) / EtichettePerPagina))
            End If

            ' The header must be tall enough to hold the labels of every page, because all of them
            ' are added to this one section.
            Me.GroupHeader1.Height = TopManiera * NumeroPagine

            ' Width is the page width minus the left margin and the column gaps, shared among the
            ' columns. For example, (21 − 0.5 − 2 × 0.2) / 3 = 6.7 cm. Only the left (or, for
            ' height, top) margin is subtracted.
            Larg = (BarcodeLargPag - XMarginpDF - DistanzaLarg * (Val(F_StampaEtichette.NumeroColonne.Text) - 1)) / Val(F_StampaEtichette.NumeroColonne.Text)
            Alt = (BarcodeALtPag - YmarginPDF - DistanzaAlt * (Val(F_StampaEtichette.NumeroRighe.Text) - 1)) / Val(F_StampaEtichette.NumeroRighe.Text)

            ' Each grid row is printed as many times as the quantity in cell 6 says.
            For I = 0 To F_StampaEtichette.GrigliaStampaEtichette.RowCount - 1

                For J As Double = 1 To ConvertiInNumeroPerDB(F_StampaEtichette.GrigliaStampaEtichette.Rows(I).Cells(6).FormattedValue)

                    ' The first label after a page break moves the vertical origin down by
                    ' Spostamento, once per new page.
                    If SpostaVerso = True Then
                        YmarginPDF = YmarginPDF + Spostamento
                        SpostaVerso = False
                    End If

                    ' A barcode is drawn only when it is enabled and cell 7 holds text.
                    If F_StampaEtichette.VisualizzaBarcode.Checked = True And F_StampaEtichette.GrigliaStampaEtichette.Rows(I).Cells(7).FormattedValue <> "" Then 'barcode

                        Dim ARBarcode As New DataDynamics.ActiveReports.Barcode

                        ARBarcode.Style = 8
                        ARBarcode.Text = F_StampaEtichette.GrigliaStampaEtichette.Rows(I).Cells(7).FormattedValue

                        If F_StampaEtichette.GBarcodeNumerico.Checked = True Then
                            ARBarcode.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DBarcode.Text)), Drawing.FontStyle.Bold)
                        Else
                            ARBarcode.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DBarcode.Text)), Drawing.FontStyle.Regular)
                        End If

                        ' Size fields are in millimetres: divided by 10 to centimetres, then
                        ' converted to inches.
                        ARBarcode.Width = DataDynamics.ActiveReports.ActiveReport.CmToInch((Val(F_StampaEtichette.LBarcode.Text) / 10))
                        ARBarcode.Height = DataDynamics.ActiveReports.ActiveReport.CmToInch((Val(F_StampaEtichette.HBarcode.Text) / 10))

                        ' X = left margin + element offset + column index × (gap + label width); Y
                        ' follows the same rule with rows. Every element on a label uses this
                        ' formula with its own offsets.
                        ARBarcode.Location = New Drawing.PointF(DataDynamics.ActiveReports.ActiveReport.CmToInch(XMarginpDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch((Val(F_StampaEtichette.XBarcode.Text) / 10)) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaLarg) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg)) * W, DataDynamics.ActiveReports.ActiveReport.CmToInch(YmarginPDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch((Val(F_StampaEtichette.YBarcode.Text) / 10)) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaAlt) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Alt)) * PrimaEtichetta)
                        If F_StampaEtichette.VisualizzaBarcodeNumerico.Checked = True Then
                            ARBarcode.CaptionPosition = CType(2, DataDynamics.ActiveReports.BarCodeCaptionPosition)
                        End If
                        Sections("GroupHeader1").Controls.Add(ARBarcode)

                    End If

                    If F_StampaEtichette.VisualizzaCodiceArticolo.Checked = True Then

                        Dim TB As New DataDynamics.ActiveReports.TextBox
                        ' The article code is cut to the character count in CCodiceArticolo and
                        ' then trimmed.
                        TB.Text = Trim((Mid(F_StampaEtichette.GrigliaStampaEtichette.Rows(I).Cells(2).FormattedValue, 1, (Val(Val(F_StampaEtichette.CCodiceArticolo.Text))))))

                        If F_StampaEtichette.GCodiceArticolo.Checked = True Then
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DCodiceArticolo.Text)), Drawing.FontStyle.Bold)
                        Else
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DCodiceArticolo.Text)), Drawing.FontStyle.Regular)
                        End If

                        TB.MultiLine = False
                        TB.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                        ' Width shrinks by twice the horizontal offset, so centred text stays
                        ' symmetric inside the label.
                        TB.Width = DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg) - DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XCodiceArticolo.Text) / 10) * 2
                        ' Single-line box, so its height is one line of the chosen font.
                        TB.Height = TB.Font.GetHeight
                        TB.Location = New Drawing.PointF(DataDynamics.ActiveReports.ActiveReport.CmToInch(XMarginpDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XCodiceArticolo.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaLarg) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg)) * W, DataDynamics.ActiveReports.ActiveReport.CmToInch(YmarginPDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.YCodiceArticolo.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaAlt) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Alt)) * PrimaEtichetta)

                        Sections("GroupHeader1").Controls.Add(TB)

                    End If

                    If F_StampaEtichette.VisualizzaDescrizioneArticolo.Checked = True Then

                        Dim TB As New DataDynamics.ActiveReports.TextBox
                        ' Same pattern for the article description from cell 3, limited by
                        ' CDescrizioneArticolo.
                        TB.Text = Trim((Mid(F_StampaEtichette.GrigliaStampaEtichette.Rows(I).Cells(3).FormattedValue, 1, (Val(Val(F_StampaEtichette.CDescrizioneArticolo.Text))))))


                        If F_StampaEtichette.GDescrizioneArticolo.Checked = True Then
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DDescrizioneArticolo.Text)), Drawing.FontStyle.Bold)
                        Else
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DDescrizioneArticolo.Text)), Drawing.FontStyle.Regular)
                        End If
                        TB.MultiLine = False
                        TB.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                        TB.Width = DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg) - DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XDescrizioneArticolo.Text) / 10) * 2
                        TB.Height = TB.Font.GetHeight
                        TB.Location = New Drawing.PointF(DataDynamics.ActiveReports.ActiveReport.CmToInch(XMarginpDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XDescrizioneArticolo.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaLarg) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg)) * W, DataDynamics.ActiveReports.ActiveReport.CmToInch(YmarginPDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.YDescrizioneArticolo.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaAlt) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Alt)) * PrimaEtichetta)

                        Sections("GroupHeader1").Controls.Add(TB)

                    End If

                    If F_StampaEtichette.VisualizzaDescrizioneLibera.Checked = True Then

                        Dim TB As New DataDynamics.ActiveReports.TextBox
                        ' Same pattern for the free description from cell 4, limited by
                        ' CDescrizioneLibera.
                        TB.Text = Trim((Mid(F_StampaEtichette.GrigliaStampaEtichette.Rows(I).Cells(4).FormattedValue, 1, (Val(Val(F_StampaEtichette.CDescrizioneLibera.Text))))))


                        If F_StampaEtichette.GDescrizioneLibera.Checked = True Then
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DDescrizioneLibera.Text)), Drawing.FontStyle.Bold)
                        Else
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DDescrizioneLibera.Text)), Drawing.FontStyle.Regular)
                        End If
                        TB.MultiLine = False
                        TB.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
                        TB.Width = DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg) - DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XDescrizioneLibera.Text) / 10) * 2
                        TB.Height = TB.Font.GetHeight
                        TB.Location = New Drawing.PointF(DataDynamics.ActiveReports.ActiveReport.CmToInch(XMarginpDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XDescrizioneLibera.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaLarg) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg)) * W, DataDynamics.ActiveReports.ActiveReport.CmToInch(YmarginPDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.YDescrizioneLibera.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaAlt) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Alt)) * PrimaEtichetta)
                        Sections("GroupHeader1").Controls.Add(TB)

                    End If

                    If F_StampaEtichette.VisualizzaPrezzo.Checked = True Then

                        Dim TB As New DataDynamics.ActiveReports.TextBox

                        ' The euro sign is appended after truncation, so the CPrezzo limit counts
                        ' only the price characters.
                        TB.Text = Trim((Mid(F_StampaEtichette.GrigliaStampaEtichette.Rows(I).Cells(5).FormattedValue, 1, (Val(Val(F_StampaEtichette.CPrezzo.Text)))) + " €"))

                        If F_StampaEtichette.GPrezzo.Checked = True Then
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DPrezzo.Text)), Drawing.FontStyle.Bold)
                        Else
                            TB.Font = New Drawing.Font("Courier New", CSng(Val(F_StampaEtichette.DPrezzo.Text)), Drawing.FontStyle.Regular)
                        End If
                        TB.MultiLine = False
                        TB.Alignment = DataDynamics.ActiveReports.TextAlignment.Center

                        TB.Width = DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg) - DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XPrezzo.Text) / 10) * 2
                        TB.Height = TB.Font.GetHeight
                        TB.Location = New Drawing.PointF(DataDynamics.ActiveReports.ActiveReport.CmToInch(XMarginpDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.XPrezzo.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaLarg) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Larg)) * W, DataDynamics.ActiveReports.ActiveReport.CmToInch(YmarginPDF) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Val(F_StampaEtichette.YPrezzo.Text) / 10) + (DataDynamics.ActiveReports.ActiveReport.CmToInch(DistanzaAlt) + DataDynamics.ActiveReports.ActiveReport.CmToInch(Alt)) * PrimaEtichetta)

                        Sections("GroupHeader1").Controls.Add(TB)

                    End If

                    ' Adds one row height (label plus gap) the first time each row is used. The
                    ' total matters only until the first page break, when Spostamento is derived
                    ' from it.
                    If RigaPrecedente <> PrimaEtichetta Or SpostaRigaTop = True Or SpostaVerso = True Then
                        RigaPrecedente = PrimaEtichetta
                        SpostaRigaTop = False
                        TotaleHeightGruppo = TotaleHeightGruppo + Alt + DistanzaAlt
                    End If


                    ' SE ARRIVO AL NUMERO DI ETICHETTE CHE POSSO STAMPARE SU UNA RIGA, PASSO ALLA RIGA SUCCENSIVA
                    NumEtichetta = NumEtichetta + 1
                    ' The page is full when placed labels plus skipped cells reach capacity. For
                    ' example, with 12 per page and Z = 4, this happens after 8 labels.
                    If EtichettePerPagina = (NumEtichetta + Z) Then

                        ' Skipped cells apply only to the first page.
                        Z = 0 '**Azzera il numero della prima etichetta
                        W = 0
                        ' The row index keeps growing across pages, minus the first-row offset.
                        ' With 4 rows starting at row 2, page 1 uses indices 1–3 and Spostamento =
                        ' 29.7 − 3h. The next index, 3, then gives Y = margin + 29.7, the top of
                        ' page two.
                        PrimaEtichetta = PrimaEtichetta + 1 - (Val(F_StampaEtichette.NumeroRigaPrimaEtichetta.Text) - 1)
                        Newpage = Newpage + 1

                        NumEtichetta = 0
                        SpostaVerso = True

                        ' Computed once, from the rows used on the first page, and then reused for
                        ' every later page.
                        If Spostamento = 0 Then Spostamento = (BarcodeALtPag - TotaleHeightGruppo)

                    ElseIf W < Val(F_StampaEtichette.NumeroColonne.Text) - 1 Then
                        ' Next column in the same row.
                        W = W + 1
                    Else
                        ' Last column reached: wrap to the first column of the next row.
                        W = 0
                        PrimaEtichetta = PrimaEtichetta + 1
                    End If

                Next

            Next

            ' Limits the rendered pages to the computed count. It is not set when there are no
            ' labels to print.
            MaxPages = NumeroPagine

        End If

    End Sub
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
    End Sub
    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so no event calls it.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
End Class
