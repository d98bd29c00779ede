' Recomputes the money columns of a row in the RigheAssistenza grid and reacts whenever an edit of
' one of its cells is committed. RigheAssistenza_CellEndEdit tidies the committed text according
' to its column and, for column 0, fills the row from an article code, a barcode or plain text. It
' then calls TotaleRiga, which writes the taxable, VAT-inclusive and VAT columns of the row and
' returns the discounted amount that goes into column 9. CalcolaTotali runs only when the
' committed text differs from ValoreCellaRighe. The flags CliccatoF4 and
' EscCliccatoInMagazzinoNonEseguireCellEndEdit make the handler skip a single CellEndEdit, and
' both are cleared when that happens.
Partial Public Class F_SchedaAssistenza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, the next CellEndEdit returns at once without touching the row, and the handler
    ''' clears this flag together with CliccatoF4.
    ''' </summary>
    Private EscCliccatoInMagazzinoNonEseguireCellEndEdit As Boolean


    ''' <summary>
    ''' Same role as the flag above: a True value consumes exactly one CellEndEdit.
    ''' </summary>
    Private CliccatoF4 As Boolean
    ''' <summary>
    ''' Baseline text that every column branch compares with the committed cell to decide whether to
    ''' recompute; an unchanged cell skips the work.
    ''' </summary>
    Private ValoreCellaRighe As String
    ''' <summary>
    ''' Forces the column 0 lookup to run even when the code text equals ValoreCellaRighe.
    ''' </summary>
    Private CellaModificata As Boolean
    ''' <summary>
    ''' Raised only while column 0 is filling the row with an article or text, and lowered right
    ''' after.
    ''' </summary>
    Private NonFareCellEndEdit As Boolean

    ''' <summary>
    ''' Writes the taxable, VAT-inclusive and VAT amounts of row NumeroRiga and returns the
    ''' discounted quantity × price before any VAT handling, or 0 when the row has no VAT code.
    ''' </summary>
    Public Function TotaleRiga(ByVal NumeroRiga As Integer) As Double

        Dim Qta As Double
        Dim Imponibile As Double
        Dim Iva As Double
        Dim CodIva As String
        Dim ImpExtra As Double
        Dim CodiceArticolo As Double

        Qta = ConvertiInNumero(RigheAssistenza.Rows(NumeroRiga).Cells(3).Value)
        Imponibile = ConvertiInNumero(RigheAssistenza.Rows(NumeroRiga).Cells(4).Value)

        ' Column 6 holds the discount percentage that CellEndEdit derives from column 5's text and
        ' caps at 100; column 7 is capped the same way.
        CodiceArticolo = ConvertiInNumero(RigheAssistenza.Rows(NumeroRiga).Cells(6).Value)

        ImpExtra = ConvertiInNumero(RigheAssistenza.Rows(NumeroRiga).Cells(7).Value)

        CodIva = RigheAssistenza.Rows(NumeroRiga).Cells(8).FormattedValue

        Dim Imp_Sconto As Double
        ' With no VAT code the three amount cells become "0" and Imp_Sconto keeps its default of
        ' 0. NumColScarica is then left as it was.
        If RigheAssistenza.Rows(NumeroRiga).Cells(8).FormattedValue = "" Then
            RigheAssistenza.Rows(NumeroRiga).Cells(NumColImponibile).Value = "0"
            RigheAssistenza.Rows(NumeroRiga).Cells(NumColIvato).Value = "0"
            RigheAssistenza.Rows(NumeroRiga).Cells(16).Value = "0"
        Else
            Dim CodiceIva As Double

            CodiceIva = TrovaValoreCodiceIva(CodIva)

            ' The returned value is always the discount applied to Imponibile × Qta (e.g. Qta 2,
            ' price 15.5 → 31 passed in), whichever way IvaInclusa is set.
            Imp_Sconto = Imponibile * Qta
            Imp_Sconto = CalcolaSconto(Imp_Sconto, CodiceArticolo, ImpExtra)

            Dim NuovoImp As Double
            Dim NuovoIvato As Double
            ' If prices exclude VAT, the discounted amount is the taxable base and VAT is added.
            ' If they include it, the same amount is the gross and VAT is taken out. Each step
            ' rounds to g_DecimaliValuta by formatting and parsing the number back.
            If IvaInclusa.Checked = False Then

                NuovoImp = CalcolaSconto(Imponibile * Qta, CodiceArticolo, ImpExtra)
                NuovoIvato = AggiungiIva(CDbl(FormatNumber(NuovoImp, g_DecimaliValuta)), CodiceIva)

            Else

                NuovoIvato = CDbl(FormatNumber(CalcolaSconto(Imponibile * Qta, CodiceArticolo, ImpExtra), g_DecimaliValuta))
                NuovoImp = SottraiIva(CDbl(FormatNumber(NuovoIvato, g_DecimaliValuta)), CodiceIva)

            End If

            RigheAssistenza.Rows(NumeroRiga).Cells(NumColImponibile).Value = NuovoImp
            RigheAssistenza.Rows(NumeroRiga).Cells(NumColIvato).Value = NuovoIvato

            ' Column 16 receives the VAT share as gross minus taxable, computed from the two
            ' values just stored.
            RigheAssistenza.Rows(NumeroRiga).Cells(16).Value = NuovoIvato - NuovoImp

            ' The cell is blanked before Qta is written, so the new quantity is always assigned as
            ' a fresh value.
            RigheAssistenza.Rows(NumeroRiga).Cells(NumColScarica).Value = ""

            RigheAssistenza.Rows(NumeroRiga).Cells(NumColScarica).Value = Qta

        End If

        Return Imp_Sconto

    End Function

    ''' <summary>
    ''' Reacts to a committed cell by column: 0 looks up the article, 3 and 4 reformat quantity and
    ''' price, 5 parses a discount text into column 6, 6 and 7 clamp percentages, and 8 is the VAT
    ''' code. Each branch rewrites column 9 through TotaleRiga and blanks it when zero. Afterwards
    ''' the text of the edited cell is cut to a per-column length.
    ''' </summary>
    Private Sub RigheAssistenza_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RigheAssistenza.CellEndEdit

        Dim DimensioneCampo As Integer = 0
        Dim CodiceABarre As String = ""

        ' Both flags are cleared even if only one was set, so a single suppressed edit resets
        ' both.
        If CliccatoF4 = True Or EscCliccatoInMagazzinoNonEseguireCellEndEdit = True Then
            CliccatoF4 = False
            EscCliccatoInMagazzinoNonEseguireCellEndEdit = False
            Exit Sub
        End If

        ' Errors raised during the article lookup below are skipped line by line rather than
        ' raised to the user.
        On Error Resume Next

        ' 30 is the maximum kept length of the code text, applied by the truncation step at the
        ' end.
        If (e.ColumnIndex = 0) Then
            DimensioneCampo = 30
            If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value <> "" Then
                ' The lookup only runs when the code text changed or CellaModificata forces it.
                If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).FormattedValue Or CellaModificata Then
                    ' A code not yet in the document is inserted directly. A repeated code first
                    ' asks the user whether to add it again.
                    If TrovatoArticoloGiaInDocumento(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value, RigheAssistenza.CurrentRow.Index) = False Then
                        NonFareCellEndEdit = True
                        ' When InserisciArticoloInRiga returns False, the text is tried as a
                        ' barcode. A non-empty match replaces the cell with the returned value and
                        ' the insert is repeated. With no match, the text is inserted through
                        ' InserisciDicituraInRiga instead. TimerColonnaQta is started only on the
                        ' article paths.
                        If InserisciArticoloInRiga(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, RigheAssistenza.CurrentRow.Index, TrovaDatiArticolo(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                            If EsistenzaCodiceCodiceABarre(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value) <> "" Then
                                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value = EsistenzaCodiceCodiceABarre(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value)
                                InserisciArticoloInRiga(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, RigheAssistenza.CurrentRow.Index, TrovaDatiArticolo(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                TimerColonnaQta.Start()
                            Else
                                InserisciDicituraInRiga(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, RigheAssistenza.CurrentRow.Index)
                            End If
                        Else
                            TimerColonnaQta.Start()
                        End If
                        NonFareCellEndEdit = False
                    Else
                        If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbQuestion Or vbYesNo) = vbYes Then
                            NonFareCellEndEdit = True
                            If InserisciArticoloInRiga(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, RigheAssistenza.CurrentRow.Index, TrovaDatiArticolo(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                                ' This branch calls EsistenzaCodiceCodiceABarre once and keeps its
                                ' result, instead of calling it twice as the branch above does.
                                CodiceABarre = EsistenzaCodiceCodiceABarre(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value)
                                If CodiceABarre <> "" Then
                                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(0).Value = CodiceABarre
                                    InserisciArticoloInRiga(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, RigheAssistenza.CurrentRow.Index, TrovaDatiArticolo(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                                    TimerColonnaQta.Start()
                                Else
                                    InserisciDicituraInRiga(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value, RigheAssistenza.CurrentRow.Index)
                                End If
                            Else
                                TimerColonnaQta.Start()
                            End If
                            NonFareCellEndEdit = False
                        Else
                            ' Declining the duplicate leaves the row unfilled, sets RimaniInCodice
                            ' and still starts TimerColonnaQta.
                            RimaniInCodice = True
                            TimerColonnaQta.Start()
                        End If
                    End If

                End If
            End If

        End If

        On Error GoTo 0


        If (e.ColumnIndex = 2) Then
            'selezionato descrizione


        End If
        ' Quantity is reformatted to g_DecimaliQta and left blank when zero. The second comparison
        ' runs after reformatting: with two quantity decimals, if the stored text is "2.00" and
        ' the user types "2", the cell becomes "2.00" again and CalcolaTotali is skipped.
        If (e.ColumnIndex = 3) Then
            'selezionato qta
            If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).FormattedValue Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value), g_DecimaliQta)
                If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                End If

                DimensioneCampo = 15
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)

                ' Column 9 has just been written by FormatNumber, so CDbl parses a number here
                ' even when the total is zero, and a zero total is shown as an empty cell.
                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If

                If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(3).FormattedValue Then
                    CalcolaTotali()
                End If

            End If
        End If
        ' A positive discount text is cleaned, then converted into the percentage stored in column
        ' 6. Zero or non-numeric text clears both columns 5 and 6.
        If (e.ColumnIndex = 5) Then

            If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(5).FormattedValue Then

                If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue) > 0 Then

                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = PulisciStringaCampoScontoTEXT(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue)

                    If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue <> "" Then

                        RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(6).Value = CalcolaValorePercentualeDaTesto(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue)

                    End If

                Else

                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(6).Value = ""

                End If

                DimensioneCampo = 15
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)

                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If

                If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(5).FormattedValue Then
                    CalcolaTotali()
                End If

            End If
        End If
        ' Price follows the same steps as quantity, using g_DecimaliPrezzo for the number of
        ' decimals.
        If (e.ColumnIndex = 4) Then
            'selezionato Prezzo
            If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).FormattedValue Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value), g_DecimaliPrezzo)
                If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
                End If

                DimensioneCampo = 15
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)

                If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                    RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
                End If

                If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(4).FormattedValue Then
                    CalcolaTotali()
                End If

            End If
        End If

        ' The percentage is rounded to at most two decimals, blanked when zero and capped at 100;
        ' for example 12.345 becomes "12.35" and 150 becomes "100". Column 9 is recomputed even
        ' when the value did not change.
        If (e.ColumnIndex = 6) Then


            RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = Format(ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue), "0.##")
            If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If

            If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value) > 100 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = "100"
            End If

            DimensioneCampo = 5
            RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)

            If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
            End If

            If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(6).FormattedValue Then
                CalcolaTotali()
            End If

        End If

        ' Same clamping to the range 0 to 100 as column 6, applied to the value TotaleRiga reads
        ' as ImpExtra.
        If (e.ColumnIndex = 7) Then

            RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = Format(ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue), "0.##")
            If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If

            If ConvertiInNumero(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value) > 100 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = "100"
            End If

            DimensioneCampo = 5
            RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)

            If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
            End If

            If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(7).FormattedValue Then
                CalcolaTotali()
            End If

        End If


        ' A new VAT code only needs the row total to be recomputed. The change test here uses
        ' Value instead of FormattedValue.
        If (e.ColumnIndex = 8) Then


            RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = FormatNumber(TotaleRiga(RigheAssistenza.CurrentRow.Index), g_DecimaliValuta)

            If CDbl(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value) = 0 Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(9).Value = ""
            End If
            If ValoreCellaRighe <> RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(8).Value Then
                CalcolaTotali()
            End If

        End If

        ' The info label is cleared after every edit that gets this far.
        InfoRighe.Text = ""

        On Error Resume Next

        ' DimensioneCampo stays 0 for column 8 and for columns without a branch, so those cells
        ' are never truncated; otherwise the text is cut to its first DimensioneCampo characters.
        If DimensioneCampo <> 0 Then
            If RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue.Length >= DimensioneCampo Then
                RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).Value = Mid(RigheAssistenza.Rows(RigheAssistenza.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue, 1, DimensioneCampo)
            End If
        End If

        On Error GoTo 0

        ' Form-level key preview is switched off after each handled edit. The early exit at the
        ' top does not reach this line.
        KeyPreview = False


    End Sub

End Class
