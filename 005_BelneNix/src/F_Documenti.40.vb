' Keeps the document form's summaries and preview in step with its line grid Righe.
' CalcolaTotaliQuantita groups lines by the unit in column 2 and sums column 3, while
' CompilaGrigliaTotali copies the amount text boxes into a totals grid of three or four rows.
' Toggling VisualizzaAnteprima on mouse-up raises CheckedChanged, which may save a modified
' document first and then runs the report chosen by FormatoStampa into Viewer1.
' InserisciRigaCalcolata adds calculated lines, can turn on withholding for them, recalculates
' totals and sets Modificato, which the preview handler checks later.
Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the quantity totals grid from scratch, with one row per distinct unit of measure
    ''' (column 2 of Righe) holding the sum of column 3 over all lines with that unit, shown with
    ''' DecimaliQtaDocumento decimals. For example, lines PZ 2, KG 1.5 and PZ 3 give PZ 5 and KG
    ''' 1.5. Units whose sum is zero get no row. The work grows with the square of the line count,
    ''' because each new unit rescans every line.
    ''' </summary>
    Public Sub CalcolaTotaliQuantita()
        Dim Indice As Integer
        Dim Indice2 As Integer
        Dim TotaleQTA As Double
        Dim TraccaItrovato As Boolean
        Dim UnitaDiMisura As String

        ' Cleared first so that repeated calls never pile up stale rows.
        GrigliaTotaliQuantita.RowCount = 0

        ' Guards against a grid whose columns are not built yet; the method returns with the
        ' totals grid empty and before it is made visible.
        If Righe.ColumnCount <= 1 Then Exit Sub

        TraccaItrovato = False

        For Indice = 0 To Righe.RowCount - 1
            UnitaDiMisura = Righe.Rows(Indice).Cells(2).FormattedValue
            TotaleQTA = 0
            ' Linear search of the units already listed. A match marks this unit as done, so its
            ' lines are not summed twice.
            For Indice2 = 0 To GrigliaTotaliQuantita.RowCount - 1
                If GrigliaTotaliQuantita.Rows(Indice2).Cells(0).Value = UnitaDiMisura Then
                    TraccaItrovato = True
                    Exit For
                End If
            Next Indice2

            If TraccaItrovato = False Then
                GrigliaTotaliQuantita.Rows.Add(1)
                GrigliaTotaliQuantita.Rows(GrigliaTotaliQuantita.RowCount - 1).Cells(0).Value = UnitaDiMisura

                ' Sums over every line, not only those after the current index, so the first line
                ' that carries a unit produces that unit's full total. ConvertiInNumero turns the
                ' displayed text into a number.
                For Indice2 = 0 To Righe.RowCount - 1
                    If Righe.Rows(Indice2).Cells(2).FormattedValue = UnitaDiMisura Then
                        TotaleQTA = TotaleQTA + ConvertiInNumero(Righe.Rows(Indice2).Cells(3).FormattedValue)
                    End If
                Next

                ' A zero total, for example all quantities blank or +2 and -2, drops the
                ' provisional row just added. A later line with the same unit adds and drops it
                ' again, with the same result.
                If TotaleQTA <> 0 Then
                    GrigliaTotaliQuantita.Rows(GrigliaTotaliQuantita.RowCount - 1).Cells(0).Value = UnitaDiMisura
                    GrigliaTotaliQuantita.Rows(GrigliaTotaliQuantita.RowCount - 1).Cells(1).Value = FormatNumber(TotaleQTA, DecimaliQtaDocumento)
                Else
                    GrigliaTotaliQuantita.Rows.RemoveAt(GrigliaTotaliQuantita.RowCount - 1)
                End If

            End If
            ' Reset for each line, because the search loop only ever sets the flag and never
            ' clears it.
            TraccaItrovato = False
        Next

        GrigliaTotaliQuantita.Visible = True
        GrigliaTotaliQuantita.ClearSelection()
    End Sub


    ''' <summary>
    ''' Fills the amounts grid from the TotaleImponibile, TotaleIva, TotaleDocumento and
    ''' NettoDaPagare text boxes, which must already hold their display values. The grid is expected
    ''' to hold at least three rows already. A fourth 'Netto da pagare' row exists only while the
    ''' net amount is non-zero or AbilitaScontoNettoDaPagare is checked.
    ''' </summary>
    Public Sub CompilaGrigliaTotali()
        If GrigliaTotaliImporti.ColumnCount = 0 Then Exit Sub
        ' A row is added only when the count is exactly three and removed only when it is exactly
        ' four, so repeated calls keep the count at 3 or 4.
        If (ConvertiInNumero(NettoDaPagare.Text) <> 0 Or AbilitaScontoNettoDaPagare.Checked) And GrigliaTotaliImporti.RowCount = 3 Then
            GrigliaTotaliImporti.Rows.Add(1)
        ElseIf ConvertiInNumero(NettoDaPagare.Text) = 0 And GrigliaTotaliImporti.RowCount = 4 And Not AbilitaScontoNettoDaPagare.Checked Then
            GrigliaTotaliImporti.Rows.RemoveAt(3)
        End If

        GrigliaTotaliImporti.Rows(0).Cells(0).Value = "Imponibile:"
        GrigliaTotaliImporti.Rows(0).Cells(1).Value = TotaleImponibile.Text

        GrigliaTotaliImporti.Rows(1).Cells(0).Value = "Iva:"
        GrigliaTotaliImporti.Rows(1).Cells(1).Value = TotaleIva.Text

        GrigliaTotaliImporti.Rows(2).Cells(0).Value = "Totale documento:"
        GrigliaTotaliImporti.Rows(2).Cells(1).Value = TotaleDocumento.Text

        ' The last row shown is the bold one. With four rows, the document total goes back to
        ' regular weight on white and the net row below it is bolded instead.
        If GrigliaTotaliImporti.RowCount = 4 Then
            GrigliaTotaliImporti.Item(1, 2).Style.Font = New Font("Arial", 9, FontStyle.Regular)
            GrigliaTotaliImporti.Item(1, 2).Style.BackColor = Color.White
        Else
            GrigliaTotaliImporti.Item(1, 2).Style.Font = New Font("Arial", 9, FontStyle.Bold)
        End If


        If GrigliaTotaliImporti.RowCount = 4 Then
            GrigliaTotaliImporti.Rows(3).Cells(0).Value = "Netto da pagare:"
            GrigliaTotaliImporti.Rows(3).Cells(1).Value = NettoDaPagare.Text
            GrigliaTotaliImporti.Item(1, 3).Style.Font = New Font("Arial", 9, FontStyle.Bold)
        End If

        GrigliaTotaliImporti.ClearSelection()
    End Sub


    ''' <summary>
    ''' Toggles Checked by hand on mouse-up. Assigning a new value raises CheckedChanged, which
    ''' builds or hides the preview before the close link is shown or hidden here.
    ''' </summary>
    Private Sub VisualizzaAnteprima_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaAnteprima.MouseUp
        If VisualizzaAnteprima.Checked = True Then
            VisualizzaAnteprima.Checked = False
            LinkLabelChiudiAnteprimaDocumento.Visible = False
        Else
            VisualizzaAnteprima.Checked = True
            LinkLabelChiudiAnteprimaDocumento.Visible = True
            LinkLabelChiudiAnteprimaDocumento.BringToFront()
        End If
    End Sub

    Private Sub VisualizzaAnteprima_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizzaAnteprima.CheckedChanged
        ' Any runtime error in this handler, such as a toolbar index out of range or a failing
        ' report, is skipped and execution goes on at the next statement, so the cursor is still
        ' reset at the end.
        On Error Resume Next

        If Modificato = True Then
            ' Cancel leaves the viewer untouched, even though Checked has already changed.
            If MsgBox("Attenzione, il documento è stato modificato, salvarlo prima di stampare!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                Exit Sub
            Else
                ' Raised only around the save call and lowered right after, so later operations
                ' see it cleared.
                NoMSGConfermaOperazione = True
                SalvaDocumento_Click("", AcceptButton)
                NoMSGConfermaOperazione = False
            End If
        End If

        Cursor = Cursors.WaitCursor

        ' Drops the previous report first, so a format not matched below leaves the viewer empty
        ' instead of showing an old document.
        Viewer1.Document = Nothing
        Viewer1.Toolbar.Tools(0).Visible = False
        Viewer1.Toolbar.Tools(1).Visible = False
        Viewer1.Toolbar.Tools(2).Visible = False
        Viewer1.Toolbar.Tools(3).Visible = False
        Viewer1.Toolbar.Tools(4).Visible = False
        Viewer1.Toolbar.Tools(5).Visible = False
        Viewer1.Toolbar.Tools(6).Visible = False
        Viewer1.Toolbar.Tools(7).Visible = False
        Viewer1.Toolbar.Tools(8).Visible = False
        Viewer1.Toolbar.Tools(9).Visible = False
        ' The same toolbar collection is also indexed by the NumCol column-number values. Any
        ' index past the toolbar's tools raises an error, which On Error Resume Next skips.
        Viewer1.Toolbar.Tools(NumColPrezzoTotale).Visible = False
        Viewer1.Toolbar.Tools(NumColRitenuta).Visible = False
        Viewer1.Toolbar.Tools(NumColEnasarco).Visible = False
        Viewer1.Toolbar.Tools(NumColArticolo).Visible = False
        Viewer1.Toolbar.Tools(NumColScarica).Visible = False
        Viewer1.Toolbar.Tools(NumColSeriale).Visible = False
        Viewer1.Toolbar.Tools(NumColPulsanteSu).Visible = False
        Viewer1.Toolbar.Tools(NumColImponibile).Visible = False

        ' In ModelloX mode the connection is opened and PreparaStampaRTF runs before the report is
        ' built. The connection is closed again after the viewer is set up.
        If ModelloX.Checked = True Then
            ConnessioneDBL.Open()
            PreparaStampaRTF()
        End If

        If VisualizzaAnteprima.Checked = True Then

            Select Case FormatoStampa.Text
                ' Both branches run the same StampaDocumento report class; only the name stored in
                ' g_ReportStampa differs.
                Case "A4 - Completo"
                    If ModelloX.Checked = False Then
                        g_ReportStampa = "StampaDocumento"
                        Dim r As New StampaDocumento
                        r.Run()

                        Viewer1.Document = r.Document
                    Else
                        g_ReportStampa = "StampaSemplificato"
                        Dim r As New StampaDocumento
                        r.Run()

                        Viewer1.Document = r.Document
                    End If

                Case "A5 - Semplificato doppio"
                    g_ReportStampa = "StampaDocumentoA5Doppio"
                    Dim r As New StampaDocumentoA5Doppio
                    r.Run()
                    Viewer1.Document = r.Document

                Case "A5 - Semplificato"
                    g_ReportStampa = "StampaDocumentoA5Singolo"
                    Dim r As New StampaDocumentoA5Singolo
                    r.Run()
                    Viewer1.Document = r.Document

            End Select

            Viewer1.Location = New Point(4, 272)
            ' The size follows the current form size: width minus 229 and height minus 334, so a
            ' 1280 by 725 form gives a 1051 by 391 viewer. Anchoring on all four sides then keeps
            ' those margins as the form is resized.
            Viewer1.Size = New Size(Width - 1280 + 1051, Height - 725 + 391)
            Viewer1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

            Viewer1.BringToFront()

            Viewer1.Visible = True
        Else
            Viewer1.Visible = False
        End If

        If ModelloX.Checked = True Then
            ConnessioneDBL.Close()
        End If

        Cursor = Cursors.Default

        Viewer1.Focus()

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Adds the calculated lines for the option in AggiungiRigaCalcolataTMP. 'Rivalsa INPS' and
    ''' 'Contributo cassa' go straight to InserisciRigaCalcolata2. 'Inserisci macro ...' inserts the
    ''' #RI and/or #CC lines enabled by g_InserisciINPSMacro and g_InserisciCassaMacro and may turn
    ''' on withholding. Each path the user declines moves the current cell back to column 0 of the
    ''' last row.
    ''' </summary>
    Public Sub InserisciRigaCalcolata(ByVal AggiungiRigaCalcolataTMP As String)
        Dim NumeroUltimaRigaInserita As Integer = 0
        Dim Indice As Integer
        Dim NuovaRigaNeedInsert As Boolean
        Dim NuovaRigaPosizione As Integer
        Dim NuovaRigaDescriziona As String = ""

        If AggiungiRigaCalcolataTMP = "" Then Exit Sub

        If AggiungiRigaCalcolataTMP = "Inserisci macro ..." And g_AbilitaMacro = False Then
            MsgBox("Macro non abilitata. Per abilitare la macro relativa alle righe calcolate consultare l'apposita sezione (""File"" -> ""Configurazioni"" -> ""Parametri"")", MsgBoxStyle.Critical)
            Righe.ClearSelection()
            Righe.CurrentCell = Righe.Item(0, Righe.RowCount - 1)
            Righe.Focus()
            Exit Sub
        End If

        ' With macros enabled but neither macro line enabled, this returns for every option,
        ' including the plain INPS and cassa ones. So reaching the macro branch below means
        ' exactly one of its three cases runs.
        If g_AbilitaMacro = True And g_InserisciCassaMacro = False And g_InserisciINPSMacro = False Then Exit Sub

        ' With the cursor on row 0 and a single row in the grid, a row is appended and the new
        ' line takes position 0 with no insertion. Otherwise a blank row is inserted at
        ' RigaAttuale after confirmation, pushing the current line down.
        If (RigaAttuale = 0) And Righe.RowCount = 1 Then
            Righe.Rows.Add()
            NuovaRigaPosizione = 0
            NuovaRigaNeedInsert = False
        Else
            NuovaRigaPosizione = RigaAttuale
            NuovaRigaNeedInsert = True
        End If

        'Siamo obbligati a fare questo perchè poi esce una grande cagata sul contenuto delle righe
        Righe.Rows(NuovaRigaPosizione).Selected = True

        ' Only the label for the confirmation prompt is chosen here; an option that matches none
        ' of these cases shows an empty label.
        Select Case AggiungiRigaCalcolataTMP
            Case "Rivalsa INPS"
                NuovaRigaDescriziona = "Rivalsa INPS"
            Case "Contributo cassa"
                NuovaRigaDescriziona = "Contributo Cassa Previdenziale"
            Case "Inserisci macro ..."
                NuovaRigaDescriziona = "Macro"
        End Select

        If MsgBox("Inserire la riga calcolata: """ & NuovaRigaDescriziona & """ al documento?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Righe.ClearSelection()
            Righe.CurrentCell = Righe.Item(0, Righe.RowCount - 1)
            Righe.Focus()
            Exit Sub
        End If

        If NuovaRigaNeedInsert = True Then
            Righe.Rows.Insert(NuovaRigaPosizione, 1)
        End If

        ' Plain options pass False and an empty code. Macro lines pass True with the #RI or #CC
        ' code, which the withholding loop below recognises in column 0.
        If AggiungiRigaCalcolataTMP <> "Inserisci macro ..." Then
            InserisciRigaCalcolata2(NuovaRigaPosizione, False, "", AggiungiRigaCalcolataTMP)
        Else

            If g_InserisciINPSMacro = True And g_InserisciCassaMacro = False Then
                InserisciRigaCalcolata2(NuovaRigaPosizione, True, "#RI", "Rivalsa INPS")
                NumeroUltimaRigaInserita = NuovaRigaPosizione
                ' Application.DoEvents lets the grid handle pending events from the insertion
                ' before the next step reads it.
                Application.DoEvents()
            End If

            If g_InserisciINPSMacro = False And g_InserisciCassaMacro = True Then
                InserisciRigaCalcolata2(NuovaRigaPosizione, True, "#CC", "Contributo cassa")
                NumeroUltimaRigaInserita = NuovaRigaPosizione
                Application.DoEvents()
            End If

            ' With both enabled, the INPS line goes at the position and another row is inserted
            ' right after it for the cassa line. Example: RigaAttuale 2 gives #RI at row 2, #CC at
            ' row 3 and NumeroUltimaRigaInserita 3.
            If g_InserisciINPSMacro = True And g_InserisciCassaMacro = True Then
                InserisciRigaCalcolata2(NuovaRigaPosizione, True, "#RI", "Rivalsa INPS")
                Application.DoEvents()
                Righe.Rows.Insert(NuovaRigaPosizione + 1, 1)
                InserisciRigaCalcolata2(NuovaRigaPosizione + 1, True, "#CC", "Contributo cassa")
                NumeroUltimaRigaInserita = NuovaRigaPosizione + 1
                Application.DoEvents()
            End If

            If g_ApplicaRitenutaATutteLeRigheMacro = True Or g_AbilitaRitenutaCassaMacro = True Or g_AbilitaRitenutaMacroINPS = True Then
                AbilitaRitenuta.Checked = True ' Abilita Ritenuta

                ' A zero rate is replaced by the proposed default. With no default, the box is
                ' blanked and turned red so the missing rate stands out. A rate already present
                ' keeps its value and gets a white background.
                If ConvertiInNumero(PercentualeRitenuta.Text) = 0 Then
                    If g_RitenutaAccontoProposta <> 0 Then
                        PercentualeRitenuta.Text = g_RitenutaAccontoProposta
                    Else
                        PercentualeRitenuta.Text = ""
                        PercentualeRitenuta.BackColor = Color.Red
                    End If
                Else
                    PercentualeRitenuta.BackColor = Color.White
                End If

                ' The calculation base falls back to the proposed value, or to 100 percent if
                ' there is none; unlike the rate, it is never marked red.
                If ConvertiInNumero(PercentualeCalcoloRitenuta.Text) = 0 Then
                    If g_PercentualeCalcoloRitenutaProposta <> 0 Then
                        PercentualeCalcoloRitenuta.Text = g_PercentualeCalcoloRitenutaProposta
                    Else
                        PercentualeCalcoloRitenuta.Text = "100"
                    End If
                Else
                    PercentualeCalcoloRitenuta.BackColor = Color.White
                End If

                Application.DoEvents()

                'Abilita Ritenute
                For Indice = 0 To NumeroUltimaRigaInserita
                    ' Scans from the first row down to the last macro line inserted, so ordinary
                    ' lines above it are included. Only lines with non-zero values in both columns
                    ' 3 and 4 are flagged, and codes are compared case-insensitively. Ordinary
                    ' lines are flagged only when g_ApplicaRitenutaATutteLeRigheMacro is set,
                    ' while #CC and #RI lines are flagged only under their own flags.
                    If ConvertiInNumero(Righe.Rows(Indice).Cells(3).Value) <> 0 And ConvertiInNumero(Righe.Rows(Indice).Cells(4).Value) <> 0 Then
                        If UCase(Righe.Rows(Indice).Cells(0).FormattedValue) <> "#RI" And UCase(Righe.Rows(Indice).Cells(0).FormattedValue) <> "#CC" Then
                            'Ritenuta normale
                            If g_ApplicaRitenutaATutteLeRigheMacro = True Then
                                Righe.Rows(Indice).Cells(NumColRitenuta).Value = True
                            End If
                        Else
                            'Ritenuta cassa
                            If g_AbilitaRitenutaCassaMacro = True And UCase(Righe.Rows(Indice).Cells(0).FormattedValue) = "#CC" Then
                                Righe.Rows(Indice).Cells(NumColRitenuta).Value = True
                            End If

                            If g_AbilitaRitenutaMacroINPS = True And UCase(Righe.Rows(Indice).Cells(0).FormattedValue) = "#RI" Then
                                Righe.Rows(Indice).Cells(NumColRitenuta).Value = True
                            End If
                        End If
                    End If
                Next

                ' Totals are recalculated here once the withholding flags are in place, and again
                ' below on every path.
                CalcolaTotali()
            End If
        End If


        Righe.CurrentCell = Righe.Item(0, Righe.RowCount - 1)
        Righe.Focus()

        CalcolaTotali()

        ' Marks the document as modified, so the preview handler asks for a save before printing.
        Modificato = True
    End Sub
End Class
