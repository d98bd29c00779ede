' Rebuilds the form's chart from its grids and keeps the chart options consistent.
' AggiornaGraficoNormale plots one row per checked line of Griglia, and
' AggiornaGraficoConfrontoAnniMesi creates one series per checked line of GrigliaAnniMesi, both
' choosing series and values from the Tipo text. The three chart-type menu items act as a single
' choice: each handler clears the other two before calling AggiornaGrafico, unless
' NonAggiornareGrigliaEGrafico is set. InserisciTitolo builds the chart title from Tipo and the
' selected RagioneSociale, and the four Campo text boxes each have a label that acts as a
' placeholder while the box is empty and unfocused.
Partial Public Class F_Analisi
    Inherits System.Windows.Forms.Form

    Public Sub AggiornaGraficoNormale()
        ' The upper bound is evaluated once, so removing item 0 on each pass empties the
        ' collection. With 3 series, passes x=0,1,2 each remove the current first series.
        For x = 0 To Grafico.Series.Count - 1
            Grafico.Series.Remove(Grafico.Series.Item(0))
        Next
        ' Clears the chart's auto-computed values left by the removed series, so the new data sets
        ' its own axis ranges.
        Grafico.ResetAutoValues()


        ' Series names created here must match the names used when adding points below. Flussi
        ' creates three series, Vendite e Acquisti and Confronto anni share the same pair, and any
        ' other Tipo text leaves the chart with no series. "#VAL{N2}" labels each point with its
        ' value to two decimals.
        Select Case Tipo.Text
            Case "Vendite"
                Grafico.Series.Add("Vendite")
                Grafico.Series("Vendite").Color = Color.FromArgb(0, 192, 0)
                Grafico.Series("Vendite").Font = New Font("Arial", 9, FontStyle.Bold)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series("Vendite").Label = "#VAL{N2}"
                End If
                Grafico.Series("Vendite").LabelAngle = 90
            Case "Acquisti"
                Grafico.Series.Add("Acquisti")
                Grafico.Series("Acquisti").Color = Color.FromArgb(192, 0, 0)
                Grafico.Series("Acquisti").Font = New Font("Arial", 9, FontStyle.Bold)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series("Acquisti").Label = "#VAL{N2}"
                End If
            Case "Flussi"
                Grafico.Series.Add("Vendite")
                Grafico.Series("Vendite").Color = Color.FromArgb(0, 192, 0)
                Grafico.Series("Vendite").Font = New Font("Arial", 9, FontStyle.Bold)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series("Vendite").Label = "#VAL{N2}"
                End If
                Grafico.Series("Vendite").LabelAngle = 90

                Grafico.Series.Add("Acquisti")
                Grafico.Series("Acquisti").Color = Color.FromArgb(192, 0, 0)
                Grafico.Series("Acquisti").Font = New Font("Arial", 9, FontStyle.Bold)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series("Acquisti").Label = "#VAL{N2}"
                End If

                Grafico.Series.Add("Saldo")
                Grafico.Series("Saldo").Color = Color.FromArgb(255, 128, 0)
                Grafico.Series("Saldo").Font = New Font("Arial", 9, FontStyle.Bold)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series("Saldo").Label = "#VAL{N2}"
                End If
            Case "Vendite e Acquisti", "Confronto anni"
                Grafico.Series.Add("Vendite")
                Grafico.Series("Vendite").Color = Color.FromArgb(0, 192, 0)
                Grafico.Series("Vendite").Font = New Font("Arial", 9, FontStyle.Bold)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series("Vendite").Label = "#VAL{N2}"
                End If
                Grafico.Series("Vendite").LabelAngle = 90

                Grafico.Series.Add("Acquisti")
                Grafico.Series("Acquisti").Color = Color.FromArgb(192, 0, 0)
                Grafico.Series("Acquisti").Font = New Font("Arial", 9, FontStyle.Bold)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series("Acquisti").Label = "#VAL{N2}"
                End If
        End Select


        ' The axis and grid settings go on the chart area named ChartArea1, so the chart must
        ' contain an area with that name.
        Grafico.ChartAreas("ChartArea1").AxisX.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
        Grafico.ChartAreas("ChartArea1").AxisX.MajorGrid.LineColor = Color.Gainsboro
        Grafico.ChartAreas("ChartArea1").AxisY.MajorGrid.LineColor = Color.Gainsboro

        ' The three blocks run in order, so if more than one item were checked the last wins (Area
        ' over Linee over Colonne). The MouseUp handlers keep exactly one checked.
        If ColonneToolStripMenuItem.Checked = True Then
            For s = 0 To Grafico.Series.Count - 1
                Grafico.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Next
        End If
        If LineeToolStripMenuItem.Checked = True Then
            For s = 0 To Grafico.Series.Count - 1
                Grafico.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Spline
            Next
        End If

        If AreaToolStripMenuItem.Checked = True Then
            For s = 0 To Grafico.Series.Count - 1
                Grafico.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Area
            Next
        End If


        ' Only rows whose first cell equals 1 are plotted. The X label is the first three
        ' characters of cell 2 plus a dot, so "Gennaio" becomes "Gen.". Cells 3, 4 and 5 feed the
        ' Vendite, Acquisti and Saldo series, and each formatted value passes through
        ' ConvertiInNumeroPerDB before plotting.
        Select Case Tipo.Text
            Case "Vendite"
                For s = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(s).Cells(0).Value = 1 Then
                        Grafico.Series("Vendite").Points.AddXY(Mid(Griglia.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(3).FormattedValue))
                    End If
                Next
            Case "Acquisti"
                For s = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(s).Cells(0).Value = 1 Then
                        Grafico.Series("Acquisti").Points.AddXY(Mid(Griglia.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(4).FormattedValue))
                    End If
                Next
            Case "Flussi"
                For s = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(s).Cells(0).Value = 1 Then
                        Grafico.Series("Vendite").Points.AddXY(Mid(Griglia.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(3).FormattedValue))
                        Grafico.Series("Acquisti").Points.AddXY(Mid(Griglia.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(4).FormattedValue))
                        Grafico.Series("Saldo").Points.AddXY(Mid(Griglia.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(5).FormattedValue))
                    End If
                Next
            Case "Vendite e Acquisti"
                For s = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(s).Cells(0).Value = 1 Then
                        Grafico.Series("Vendite").Points.AddXY(Mid(Griglia.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(3).FormattedValue))
                        Grafico.Series("Acquisti").Points.AddXY(Mid(Griglia.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(4).FormattedValue))
                    End If
                Next
            Case "Confronto anni"
                For s = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(s).Cells(0).Value = 1 Then
                        ' Here the X label comes from cell 1 instead, taking four characters from
                        ' position 3, so "AB1234XY" gives "1234".
                        Grafico.Series("Vendite").Points.AddXY(Mid(Griglia.Rows(s).Cells(1).FormattedValue, 3, 4), ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(3).FormattedValue))
                        Grafico.Series("Acquisti").Points.AddXY(Mid(Griglia.Rows(s).Cells(1).FormattedValue, 3, 4), ConvertiInNumeroPerDB(Griglia.Rows(s).Cells(4).FormattedValue))
                    End If
                Next
        End Select

    End Sub

    Public Sub AggiornaGraficoConfrontoAnniMesi()

        ' Errors are skipped from here until the On Error GoTo 0 inside the loop. That statement
        ' also turns handling off for the code that follows the loop.
        On Error Resume Next

        ' Valid indices run from 0 to 10, and only 1 to 10 are filled. A series takes the colour
        ' at its row position plus one, so an eleventh row raises an index error, which the active
        ' Resume Next skips.
        Dim Colori(10) As Color
        Colori(1) = Color.FromArgb(192, 0, 0)
        Colori(2) = Color.Blue
        Colori(3) = Color.Gold
        Colori(4) = Color.FromArgb(0, 192, 0)
        Colori(5) = Color.Magenta
        Colori(6) = Color.Indigo
        Colori(7) = Color.DarkOrange
        Colori(8) = Color.Pink
        Colori(9) = Color.IndianRed
        Colori(10) = Color.Tan

        For x = 0 To Grafico.Series.Count - 1
            Grafico.Series.Remove(Grafico.Series.Item(0))
        Next
        Grafico.ResetAutoValues()

        ' One series is created per checked row, named by four characters of cell 1 starting at
        ' position 3. If two checked rows give the same name, Add fails and is skipped, and the
        ' later row's colour and label settings go to the existing series.
        For s = 0 To GrigliaAnniMesi.RowCount - 1

            ' Re-armed on every pass because the On Error GoTo 0 at the end of the previous pass
            ' switched it off.
            On Error Resume Next

            If GrigliaAnniMesi.Rows(s).Cells(0).Value = 1 Then
                Grafico.Series.Add(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4))
                ' The colour follows the row's position in the grid, not the count of checked
                ' rows, so a checked third row (s=2) always gets Colori(3), Gold.
                Grafico.Series(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4)).Color = Colori(s + 1)
                If VisualizzaImportiSuGrafico.Checked = True Then
                    Grafico.Series(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4)).Label = "#VAL{N2}"
                End If
                Grafico.Series(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4)).Font = New Font("Arial", 9, FontStyle.Bold)
                Grafico.Series(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4)).LabelAngle = 90
            End If

            ' Error handling is off from here, so any failure in the axis settings or the point
            ' loops below is raised.
            On Error GoTo 0

        Next

        Grafico.ChartAreas("ChartArea1").AxisX.IntervalAutoMode = DataVisualization.Charting.IntervalAutoMode.VariableCount
        Grafico.ChartAreas("ChartArea1").AxisX.MajorGrid.LineColor = Color.Gainsboro
        Grafico.ChartAreas("ChartArea1").AxisY.MajorGrid.LineColor = Color.Gainsboro

        If ColonneToolStripMenuItem.Checked = True Then
            For s = 0 To Grafico.Series.Count - 1
                Grafico.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Column
            Next
        End If
        If LineeToolStripMenuItem.Checked = True Then
            For s = 0 To Grafico.Series.Count - 1
                Grafico.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Spline
            Next
        End If

        If AreaToolStripMenuItem.Checked = True Then
            For s = 0 To Grafico.Series.Count - 1
                Grafico.Series(s).ChartType = DataVisualization.Charting.SeriesChartType.Area
            Next
        End If

        ' Every row is scanned, not only checked ones. FindByName returns Nothing for a name with
        ' no series, and Contains then returns False. So an unchecked row still adds its point if
        ' its name matches a series created from a checked row. Cell 3 supplies the Vendite values
        ' and cell 4 (next block) the Acquisti values.
        If Tipo.Text = "Confronto anni/mesi (Vendite)" Then
            For s = 0 To GrigliaAnniMesi.RowCount - 1
                If Grafico.Series.Contains(Grafico.Series.FindByName(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4))) Then
                    Grafico.Series(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4)).Points.AddXY(Mid(GrigliaAnniMesi.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(GrigliaAnniMesi.Rows(s).Cells(3).FormattedValue))
                End If
            Next
        End If

        If Tipo.Text = "Confronto anni/mesi (Acquisti)" Then
            For s = 0 To GrigliaAnniMesi.RowCount - 1
                If Grafico.Series.Contains(Grafico.Series.FindByName(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4))) Then
                    Grafico.Series(Mid(GrigliaAnniMesi.Rows(s).Cells(1).FormattedValue, 3, 4)).Points.AddXY(Mid(GrigliaAnniMesi.Rows(s).Cells(2).FormattedValue, 1, 3) & ".", ConvertiInNumeroPerDB(GrigliaAnniMesi.Rows(s).Cells(4).FormattedValue))
                End If
            Next
        End If

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' An unrecognised Tipo text leaves whatever title text was already set. The title element must
    ''' be named Titolo.
    ''' </summary>
    Public Sub InserisciTitolo()
        Select Case Tipo.Text
            Case "Vendite"
                Grafico.Titles("Titolo").Text = "Vendite"
            Case "Acquisti"
                Grafico.Titles("Titolo").Text = "Acquisti"
            Case "Flussi"
                Grafico.Titles("Titolo").Text = "Flussi (Vendite - Acquisti)"
            Case "Vendite e Acquisti"
                Grafico.Titles("Titolo").Text = "Vendite e Acquisti"
            Case "Confronto anni"
                Grafico.Titles("Titolo").Text = "Confronto di anni"
            Case "Confronto anni/mesi (Vendite)"
                Grafico.Titles("Titolo").Text = "Confronto di anni/mesi (Vendite)"
            Case "Confronto anni/mesi (Acquisti)"
                Grafico.Titles("Titolo").Text = "Confronto di anni/mesi (Acquisti)"
        End Select

        ' The party name is appended only when a real entry is selected, not when the box is empty
        ' or shows the placeholder text. For example, "Vendite" with N selected becomes "Vendite
        ' (N)", with two spaces before the parenthesis.
        If RagioneSociale.Text <> "" And RagioneSociale.Text <> "----------------- Seleziona anagrafica -----------------" Then
            Grafico.Titles("Titolo").Text = Grafico.Titles("Titolo").Text & "  (" & RagioneSociale.Text & ")"
        End If

    End Sub

    ''' <summary>
    ''' The dialog is bound to the chart's own PrintDocument, so the chosen printer and page options
    ''' apply to it. Landscape is set only after the user confirms, just before printing.
    ''' </summary>
    Private Sub StampaGrafico_Click(sender As Object, e As EventArgs) Handles StampaGrafico.Click

        Dim DialogoStampa As New PrintDialog

        DialogoStampa.Document = Grafico.Printing.PrintDocument
        DialogoStampa.AllowSomePages = True

        If DialogoStampa.ShowDialog = Windows.Forms.DialogResult.OK Then
            Grafico.Printing.PrintDocument.DefaultPageSettings.Landscape = True
            Grafico.Printing.PrintDocument.Print()
        End If

    End Sub

    ''' <summary>
    ''' The guard flag stops the chart-type choice from being changed and the chart rebuilt while it
    ''' is set. Unchecking the other two items keeps the type loops in the rebuild methods from
    ''' overriding the choice.
    ''' </summary>
    Private Sub ColonneToolStripMenuItem_MouseUp(sender As Object, e As MouseEventArgs) Handles ColonneToolStripMenuItem.MouseUp

        If NonAggiornareGrigliaEGrafico = True Then Exit Sub

        ColonneToolStripMenuItem.Checked = True
        LineeToolStripMenuItem.Checked = False
        AreaToolStripMenuItem.Checked = False

        AggiornaGrafico()
    End Sub

    ''' <summary>
    ''' Same pattern as the column item: makes Linee the only checked type and rebuilds.
    ''' </summary>
    Private Sub LineeToolStripMenuItem_MouseUp(sender As Object, e As MouseEventArgs) Handles LineeToolStripMenuItem.MouseUp

        If NonAggiornareGrigliaEGrafico = True Then Exit Sub

        ColonneToolStripMenuItem.Checked = False
        LineeToolStripMenuItem.Checked = True
        AreaToolStripMenuItem.Checked = False

        AggiornaGrafico()
    End Sub

    ''' <summary>
    ''' Same pattern: makes Area the only checked type and rebuilds.
    ''' </summary>
    Private Sub AreaToolStripMenuItem_MouseUp(sender As Object, e As MouseEventArgs) Handles AreaToolStripMenuItem.MouseUp

        If NonAggiornareGrigliaEGrafico = True Then Exit Sub

        ColonneToolStripMenuItem.Checked = False
        LineeToolStripMenuItem.Checked = False
        AreaToolStripMenuItem.Checked = True

        AggiornaGrafico()
    End Sub

    ''' <summary>
    ''' Rebuilds so the value labels are added or left out according to VisualizzaImportiSuGrafico's
    ''' current state. Unlike the menu handlers, this one does not check the guard flag.
    ''' </summary>
    Private Sub VisualizzaImportiSuGrafico_MouseUp(sender As Object, e As MouseEventArgs) Handles VisualizzaImportiSuGrafico.MouseUp
        AggiornaGrafico()
    End Sub

    Private Sub RagioneSociale_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        ' Keeps IndiceAnagrafica on the same position as RagioneSociale, setting it before
        ' CaricaGriglia runs so the grid reloads with both lists aligned.
        IndiceAnagrafica.SelectedIndex = RagioneSociale.SelectedIndex
        CaricaGriglia()
    End Sub

    Private Sub RagioneSociale_TextChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.TextChanged

    End Sub

    Private Sub LabelImponibileIvato_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LabelImponibileIvato.LinkClicked

        ' The caption itself is the toggled state: it swaps between "Tot. dovuto" and
        ' "Imponibile", and the grid is reloaded after each swap.
        If LabelImponibileIvato.Text = "Tot. dovuto" Then
            LabelImponibileIvato.Text = "Imponibile"
        Else
            LabelImponibileIvato.Text = "Tot. dovuto"
        End If
        CaricaGriglia()

    End Sub

    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Close()
    End Sub

    Private Sub ComboRiferimentoDocumento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboRiferimentoDocumento.SelectedIndexChanged
        CaricaGriglia()
    End Sub

    ''' <summary>
    ''' Clicking the placeholder label hides it and moves focus to its text box, so typing goes
    ''' straight into the field.
    ''' </summary>
    Private Sub LabelCampo1Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo1Anagrafiche.Click
        LabelCampo1Anagrafiche.Visible = False
        Campo1Anagrafiche.Focus()
    End Sub

    Private Sub Campo1Anagrafiche_LostFocus(sender As Object, e As System.EventArgs) Handles Campo1Anagrafiche.LostFocus
        ' On leaving the box, the placeholder reappears only when nothing was typed.
        If Campo1Anagrafiche.Text = "" Then
            LabelCampo1Anagrafiche.Visible = True
        Else
            LabelCampo1Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo1Anagrafiche_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo1Anagrafiche.TextChanged
        ' The focus check keeps the placeholder hidden while the user clears the box by hand. It
        ' shows the placeholder again when the text is emptied while the box is unfocused.
        If Campo1Anagrafiche.Text = "" And Campo1Anagrafiche.Focused = False Then
            LabelCampo1Anagrafiche.Visible = True
        Else
            LabelCampo1Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same placeholder behaviour for the second field: the click hides the label and focuses
    ''' Campo2Anagrafiche.
    ''' </summary>
    Private Sub LabelCampo2Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo2Anagrafiche.Click
        LabelCampo2Anagrafiche.Visible = False
        Campo2Anagrafiche.Focus()
    End Sub

    Private Sub Campo2Anagrafiche_LostFocus(sender As Object, e As System.EventArgs) Handles Campo2Anagrafiche.LostFocus
        ' The label reappears on losing focus only if the second field is empty.
        If Campo2Anagrafiche.Text = "" Then
            LabelCampo2Anagrafiche.Visible = True
        Else
            LabelCampo2Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo2Anagrafiche_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo2Anagrafiche.TextChanged
        ' The label shows only when the field is empty and unfocused, matching the first field's
        ' rule.
        If Campo2Anagrafiche.Text = "" And Campo2Anagrafiche.Focused = False Then
            LabelCampo2Anagrafiche.Visible = True
        Else
            LabelCampo2Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Third field's placeholder: clicking it hides the label and focuses Campo3Anagrafiche.
    ''' </summary>
    Private Sub LabelCampo3Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo3Anagrafiche.Click
        LabelCampo3Anagrafiche.Visible = False
        Campo3Anagrafiche.Focus()
    End Sub

    Private Sub Campo3Anagrafiche_LostFocus(sender As Object, e As System.EventArgs) Handles Campo3Anagrafiche.LostFocus
        ' The label is restored on focus loss only when the third field is empty.
        If Campo3Anagrafiche.Text = "" Then
            LabelCampo3Anagrafiche.Visible = True
        Else
            LabelCampo3Anagrafiche.Visible = False
        End If
    End Sub

    Private Sub Campo3Anagrafiche_TextChanged(sender As System.Object, e As System.EventArgs) Handles Campo3Anagrafiche.TextChanged
        ' The same empty-and-unfocused rule as the other fields decides the label's visibility.
        If Campo3Anagrafiche.Text = "" And Campo3Anagrafiche.Focused = False Then
            LabelCampo3Anagrafiche.Visible = True
        Else
            LabelCampo3Anagrafiche.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fourth field's placeholder: clicking it hides the label and focuses Campo4Anagrafiche.
    ''' </summary>
    Private Sub LabelCampo4Anagrafiche_Click(sender As System.Object, e As System.EventArgs) Handles LabelCampo4Anagrafiche.Click
        LabelCampo4Anagrafiche.Visible = False
        Campo4Anagrafiche.Focus()
    End Sub

    Private Sub Campo4Anagrafiche_LostFocus(sender As Object, e As System.EventArgs) Handles Campo4Anagrafiche.LostFocus
        ' The label reappears on leaving the fourth field only if it is empty.
        If Campo4Anagrafiche.Text = "" Then
            LabelCampo4Anagrafiche.Visible = True
        Else
            LabelCampo4Anagrafiche.Visible = False
        End If
    End Sub

End Class
