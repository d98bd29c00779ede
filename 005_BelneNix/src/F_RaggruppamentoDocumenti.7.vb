' Copies the rows gathered in GrigliaTEMP into the line grid of F_Documenti, and handles the
' filter, registry and destination fields of the grouping form. Each text field is paired with a
' label that is visible only while the field is empty and unfocused, so the label acts as an
' in-place hint, and clicking the label moves focus into its field. Leaving the PartitaIva,
' CodiceFiscale, CodiceAnagrafica or CodiceCommessa field while no record index is set calls
' CaricaDatiAnagrafica or CaricaDatiCommessa to look one up by that key. The calendar pickers for
' the Dal/Al date bounds and the three filter options all call AggiornaGriglia to rebuild the
' list. A label mirrors the row count of GrigliaDocumentiDaRaggruppare.
Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends one line to F_Documenti.Righe for each GrigliaTEMP row, in order. Source columns 1
    ''' to 5 go to destination columns 0 to 4, and columns 6 to 11 keep their index. Source 12 goes
    ''' to 13, source 13 to 20, and sources 14 and 15 to 27 and 28. Destination column 5 and any
    ''' column not listed keep whatever Rows.Add gave them. If GrigliaTEMP is empty, nothing is
    ''' added and CalcolaTotali is not called.
    ''' </summary>
    Sub InserisciRigheInDocumento()

        For k As Integer = 0 To GrigliaTEMP.RowCount - 1
            ' When the grid shows a trailing new-row entry, Rows.Add inserts above it, and every
            ' write below addresses RowCount - 2. For example, with three lines plus the new-row
            ' entry, RowCount becomes 5 after the add, and index 3 is the line just inserted.
            F_Documenti.Righe.Rows.Add()
            F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(0).Value = GrigliaTEMP.Rows(k).Cells(1).Value
            F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(1).Value = GrigliaTEMP.Rows(k).Cells(2).Value
            F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(2).Value = GrigliaTEMP.Rows(k).Cells(3).Value
            ' A zero quantity is written as an empty string rather than a formatted zero. A
            ' non-zero value such as 2.5 with g_DecimaliQta = 3 becomes 2.500, with FormatNumber
            ' using the current locale's separators.
            If ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(4).Value) <> 0 Then
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(3).Value = FormatNumber(ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(4).Value), g_DecimaliQta)
            Else
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(3).Value = ""
            End If
            ' The price follows the same zero-to-blank rule, formatted to g_DecimaliPrezzo
            ' decimals.
            If ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(5).Value) <> 0 Then
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(5).Value), g_DecimaliPrezzo)
            Else
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(4).Value = ""
            End If
            ' Column 6 is copied as stored, with no zero check or formatting.
            F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(6).Value = GrigliaTEMP.Rows(k).Cells(6).Value
            ' Columns 7 and 8 apply the zero-to-blank rule, but copy the source value unformatted
            ' when it is non-zero.
            If ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(7).Value) <> 0 Then
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(7).Value = GrigliaTEMP.Rows(k).Cells(7).Value
            Else
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(7).Value = ""
            End If
            If ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(8).Value) <> 0 Then
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(8).Value = GrigliaTEMP.Rows(k).Cells(8).Value
            Else
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(8).Value = ""
            End If
            F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(9).Value = GrigliaTEMP.Rows(k).Cells(9).Value
            ' This price-formatted value in column 10 is replaced later in the same iteration by
            ' the formatted line total.
            If ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(10).Value) <> 0 Then
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(10).Value = FormatNumber(ConvertiInNumeroPerDB(GrigliaTEMP.Rows(k).Cells(10).Value), g_DecimaliPrezzo)
            Else
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(10).Value = ""
            End If
            ' Val keeps only the leading numeric part of the text. For example, 22% becomes 22,
            ' and text that does not start with a number becomes 0.
            F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(11).Value = Val(GrigliaTEMP.Rows(k).Cells(11).Value)
            ' FormattedValue is the text the source cell displays, not its stored Value. That text
            ' is parsed with Val and stored in column 13.
            F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(13).Value = Val(GrigliaTEMP.Rows(k).Cells(12).FormattedValue)
            ' Source column 13 is carried into column 20 only while the Seriali option on
            ' F_Documenti is checked; otherwise column 20 is blanked.
            If F_Documenti.Seriali.Checked = True Then
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(20).Value = GrigliaTEMP.Rows(k).Cells(13).Value
            Else
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(20).Value = ""
            End If
            ' Source columns 14 and 15 are carried into columns 27 and 28 only while Lotti is
            ' checked; otherwise both are blanked.
            If F_Documenti.Lotti.Checked = True Then
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(27).Value = GrigliaTEMP.Rows(k).Cells(14).Value
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(28).Value = GrigliaTEMP.Rows(k).Cells(15).Value
            Else
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(27).Value = ""
                F_Documenti.Righe.Rows(CInt(F_Documenti.Righe.RowCount - 2)).Cells(28).Value = ""
            End If
            ' Item takes the column first and then the row, so this writes column 10 of the new
            ' line. It replaces the value set above with TotaleRiga for that line, formatted to
            ' g_DecimaliValuta decimals, and it runs after every other cell of the line has been
            ' filled.
            F_Documenti.Righe.Item(10, CInt(F_Documenti.Righe.RowCount - 2)).Value = FormatNumber(F_Documenti.TotaleRiga(F_Documenti.Righe.RowCount - 2), g_DecimaliValuta)
            ' Totals are recomputed after each appended line, so the last iteration leaves them
            ' covering all copied rows.
            F_Documenti.CalcolaTotali()
        Next

    End Sub

    ''' <summary>
    ''' Hides the hint and moves focus into PartitaIva. The field's GotFocus handler then hides the
    ''' hint again and selects any existing text.
    ''' </summary>
    Private Sub LabelPartitaIva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub

    ''' <summary>
    ''' Selecting the existing text means the first keystroke replaces the whole value instead of
    ''' appending to it.
    ''' </summary>
    Private Sub PartitaIva_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.GotFocus
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then
            PartitaIva.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The hint comes back only when the field is left empty.
    ''' </summary>
    Private Sub PartitaIva_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.LostFocus
        If PartitaIva.Text = "" Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
        ' The lookup by PartitaIva runs while IndiceAnagrafica reads as 0 and the field has text.
        ' Val gives 0 for empty or non-numeric text, so an empty IndiceAnagrafica also allows the
        ' lookup.
        If Val(IndiceAnagrafica.Text) = 0 And PartitaIva.Text <> "" Then
            CaricaDatiAnagrafica("PartitaIva")
        End If
    End Sub

    ''' <summary>
    ''' The Focused test keeps the hint hidden while the user deletes the text by typing. Clearing
    ''' the text in code while the field is unfocused shows the hint.
    ''' </summary>
    Private Sub PartitaIva_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PartitaIva.TextChanged
        If PartitaIva.Text = "" And PartitaIva.Focused = False Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' CodiceFiscale uses the same hint pattern as PartitaIva.
    ''' </summary>
    Private Sub LabelCodiceFiscale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceFiscale.Click
        LabelCodiceFiscale.Visible = False
        CodiceFiscale.Focus()
    End Sub

    Private Sub CodiceFiscale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.GotFocus
        LabelCodiceFiscale.Visible = False
        If CodiceFiscale.Text <> "" Then
            CodiceFiscale.SelectAll()
        End If
    End Sub

    Private Sub CodiceFiscale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.LostFocus
        If CodiceFiscale.Text = "" Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
        ' The lookup by CodiceFiscale follows the same rule as PartitaIva: IndiceAnagrafica reads
        ' as 0 and the field is not empty.
        If Val(IndiceAnagrafica.Text) = 0 And CodiceFiscale.Text <> "" Then
            CaricaDatiAnagrafica("CodiceFiscale")
        End If
    End Sub

    Private Sub CodiceFiscale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceFiscale.TextChanged
        If CodiceFiscale.Text = "" And CodiceFiscale.Focused = False Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Stato, Indirizzo, Cap, Comune and Provincia use the same hint pattern but trigger no lookup
    ''' when left.
    ''' </summary>
    Private Sub LabelStato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStato.Click
        LabelStato.Visible = False
        Stato.Focus()
    End Sub

    Private Sub Stato_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stato.GotFocus
        LabelStato.Visible = False
        If Stato.Text <> "" Then
            Stato.SelectAll()
        End If
    End Sub

    Private Sub Stato_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stato.LostFocus
        If Stato.Text = "" Then
            LabelStato.Visible = True
        Else
            LabelStato.Visible = False
        End If
    End Sub

    Private Sub Stato_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stato.TextChanged
        If Stato.Text = "" And Stato.Focused = False Then
            LabelStato.Visible = True
        Else
            LabelStato.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Indirizzo hint handlers; leaving the field only updates the hint.
    ''' </summary>
    Private Sub LabelIndirizzo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelIndirizzo.Click
        LabelIndirizzo.Visible = False
        Indirizzo.Focus()
    End Sub

    Private Sub Indirizzo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indirizzo.GotFocus
        LabelIndirizzo.Visible = False
        If Indirizzo.Text <> "" Then
            Indirizzo.SelectAll()
        End If
    End Sub

    Private Sub Indirizzo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indirizzo.LostFocus
        If Indirizzo.Text = "" Then
            LabelIndirizzo.Visible = True
        Else
            LabelIndirizzo.Visible = False
        End If
    End Sub

    Private Sub Indirizzo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Indirizzo.TextChanged
        If Indirizzo.Text = "" And Indirizzo.Focused = False Then
            LabelIndirizzo.Visible = True
        Else
            LabelIndirizzo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Cap hint handlers; the value is not checked or converted here.
    ''' </summary>
    Private Sub LabelCap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCap.Click
        LabelCap.Visible = False
        Cap.Focus()
    End Sub

    Private Sub Cap_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cap.GotFocus
        LabelCap.Visible = False
        If Cap.Text <> "" Then
            Cap.SelectAll()
        End If
    End Sub

    Private Sub Cap_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cap.LostFocus
        If Cap.Text = "" Then
            LabelCap.Visible = True
        Else
            LabelCap.Visible = False
        End If
    End Sub

    Private Sub Cap_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cap.TextChanged
        If Cap.Text = "" And Cap.Focused = False Then
            LabelCap.Visible = True
        Else
            LabelCap.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Comune hint handlers; no lookup.
    ''' </summary>
    Private Sub LabelComune_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelComune.Click
        LabelComune.Visible = False
        Comune.Focus()
    End Sub

    Private Sub Comune_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Comune.GotFocus
        LabelComune.Visible = False
        If Comune.Text <> "" Then
            Comune.SelectAll()
        End If
    End Sub

    Private Sub Comune_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Comune.LostFocus
        If Comune.Text = "" Then
            LabelComune.Visible = True
        Else
            LabelComune.Visible = False
        End If
    End Sub

    Private Sub Comune_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Comune.TextChanged
        If Comune.Text = "" And Comune.Focused = False Then
            LabelComune.Visible = True
        Else
            LabelComune.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Provincia hint handlers; no lookup.
    ''' </summary>
    Private Sub LabelProvincia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProvincia.Click
        LabelProvincia.Visible = False
        Provincia.Focus()
    End Sub

    Private Sub Provincia_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Provincia.GotFocus
        LabelProvincia.Visible = False
        If Provincia.Text <> "" Then
            Provincia.SelectAll()
        End If
    End Sub

    Private Sub Provincia_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Provincia.LostFocus
        If Provincia.Text = "" Then
            LabelProvincia.Visible = True
        Else
            LabelProvincia.Visible = False
        End If
    End Sub

    Private Sub Provincia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Provincia.TextChanged
        If Provincia.Text = "" And Provincia.Focused = False Then
            LabelProvincia.Visible = True
        Else
            LabelProvincia.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The handler name differs from its control, but the Handles clause binds it to
    ''' LabelCodiceAnagrafica.Click.
    ''' </summary>
    Private Sub LabelCodice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceAnagrafica.Click
        LabelCodiceAnagrafica.Visible = False
        CodiceAnagrafica.Focus()
    End Sub

    Private Sub CodiceAnagrafica_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodiceAnagrafica.Visible = False
        If CodiceAnagrafica.Text <> "" Then
            CodiceAnagrafica.SelectAll()
        End If
    End Sub

    Private Sub CodiceAnagrafica_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then
            LabelCodiceAnagrafica.Visible = True
        Else
            LabelCodiceAnagrafica.Visible = False
        End If
        ' Unlike PartitaIva and CodiceFiscale, the lookup by Codice is attempted even when
        ' CodiceAnagrafica is empty, as long as IndiceAnagrafica reads as 0.
        If Val(IndiceAnagrafica.Text) = 0 Then
            CaricaDatiAnagrafica("Codice")
        End If
    End Sub

    Private Sub CodiceAnagrafica_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        If CodiceAnagrafica.Text = "" And CodiceAnagrafica.Focused = False Then
            LabelCodiceAnagrafica.Visible = True
        Else
            LabelCodiceAnagrafica.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' RagioneSociale uses the hint pattern only; leaving it does not call CaricaDatiAnagrafica.
    ''' </summary>
    Private Sub LabelRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then
            RagioneSociale.SelectAll()
        End If
    End Sub

    Private Sub RagioneSociale_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub RagioneSociale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And RagioneSociale.Focused = False Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Passes the current start date to F_Calendario through the shared g_DataSelezionata and shows
    ''' the dialog modally. A non-empty result is copied back to Dal; an empty result leaves Dal
    ''' unchanged. The grid is refreshed whether or not a date was picked.
    ''' </summary>
    Private Sub LabelDalDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDalDocumento.Click
        ' With On Error Resume Next, a runtime error in any step skips to the next statement, so a
        ' failing dialog or refresh still reaches Dal.Focus. On Error GoTo 0 switches this
        ' handling off before the handler returns.
        On Error Resume Next
        g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        ' This click handler does not hide the hint itself; focusing Dal raises GotFocus, which
        ' hides it.
        Dal.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Dal_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.GotFocus
        LabelDalDocumento.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If
    End Sub

    Private Sub Dal_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.LostFocus
        If Dal.Text = "" Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
        ' ConvertiInData normalises the text, and the text is cleared if IsDateCris rejects the
        ' result, so Dal ends with either an accepted date or nothing. The hint was set from the
        ' text before conversion, and clearing the text raises TextChanged, which sets the hint
        ' again. A typed date does not call AggiornaGriglia from here.
        Dal.Text = ConvertiInData(Dal.Text)
        If IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        End If
    End Sub

    Private Sub Dal_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Dal.Focused = False Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same calendar flow as the start date, applied to the end date Al, with the same error
    ''' handling and unconditional refresh.
    ''' </summary>
    Private Sub LabelAlDocumento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAlDocumento.Click
        On Error Resume Next
        g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        Al.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Al_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.GotFocus
        LabelAlDocumento.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If
    End Sub

    Private Sub Al_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
        ' Al follows the same normalise-then-clear rule as Dal.
        Al.Text = ConvertiInData(Al.Text)
        If IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If
    End Sub

    Private Sub Al_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Al.Focused = False Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The three filter options refresh on mouse release, so changing the choice with the keyboard
    ''' does not trigger a refresh from these handlers.
    ''' </summary>
    Private Sub Tutti_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Tutti.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub SoloFatturati_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloFatturati.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub SoloNonFatturati_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloNonFatturati.MouseUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' CodiceCommessa uses the same hint pattern as the registry fields.
    ''' </summary>
    Private Sub LabelCodiceCommessa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceCommessa.Click
        LabelCodiceCommessa.Visible = False
        CodiceCommessa.Focus()
    End Sub

    ''' <summary>
    ''' This handler name has no underscore, unlike the other GotFocus handlers; only the Handles
    ''' clause binds it to CodiceCommessa.GotFocus.
    ''' </summary>
    Private Sub CodiceCommessaGotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceCommessa.GotFocus
        LabelCodiceCommessa.Visible = False
        If CodiceCommessa.Text <> "" Then
            CodiceCommessa.SelectAll()
        End If
    End Sub

    Private Sub CodiceCommessa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceCommessa.LostFocus
        If CodiceCommessa.Text = "" Then
            LabelCodiceCommessa.Visible = True
        Else
            LabelCodiceCommessa.Visible = False
        End If
        ' CaricaDatiCommessa by Codice runs while IndiceCommessa reads as 0, even when the code
        ' field is empty.
        If Val(IndiceCommessa.Text) = 0 Then
            CaricaDatiCommessa("Codice")
        End If
    End Sub

    Private Sub CodiceCommessa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceCommessa.TextChanged
        If CodiceCommessa.Text = "" And CodiceCommessa.Focused = False Then
            LabelCodiceCommessa.Visible = True
        Else
            LabelCodiceCommessa.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the count after each addition, and empties the label instead of showing 0 when
    ''' there are no rows. RowsRemoved below does the same, so the label follows the grid in both
    ''' directions.
    ''' </summary>
    Private Sub GrigliaDocumentiDaRaggruppare_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrigliaDocumentiDaRaggruppare.RowsAdded
        If GrigliaDocumentiDaRaggruppare.RowCount > 0 Then
            LabelNumeroDocumentiDaRaggruppare.Text = "N° Documenti Selezionati da Raggruppare: " & GrigliaDocumentiDaRaggruppare.RowCount
        Else
            LabelNumeroDocumentiDaRaggruppare.Text = ""
        End If
    End Sub

    Private Sub GrigliaDocumentiDaRaggruppare_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles GrigliaDocumentiDaRaggruppare.RowsRemoved
        If GrigliaDocumentiDaRaggruppare.RowCount > 0 Then
            LabelNumeroDocumentiDaRaggruppare.Text = "N° Documenti Selezionati da Raggruppare: " & GrigliaDocumentiDaRaggruppare.RowCount
        Else
            LabelNumeroDocumentiDaRaggruppare.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' LabelDestinazione hands focus to RagioneSocialeDestinazione, whose own handlers then manage
    ''' the hint.
    ''' </summary>
    Private Sub LabelDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDestinazione.Click
        LabelDestinazione.Visible = False
        RagioneSocialeDestinazione.Focus()
    End Sub

    Private Sub RagioneSocialeDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.GotFocus
        LabelDestinazione.Visible = False
        If RagioneSocialeDestinazione.Text <> "" Then
            RagioneSocialeDestinazione.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The destination fields use the hint pattern only; no lookup is triggered on leaving them.
    ''' </summary>
    Private Sub RagioneSocialeDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.LostFocus
        If RagioneSocialeDestinazione.Text = "" Then
            LabelDestinazione.Visible = True
        Else
            LabelDestinazione.Visible = False
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSocialeDestinazione.TextChanged
        If RagioneSocialeDestinazione.Text = "" And RagioneSocialeDestinazione.Focused = False Then
            LabelDestinazione.Visible = True
        Else
            LabelDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelIndirizzoDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelIndirizzoDestinazione.Click
        LabelIndirizzoDestinazione.Visible = False
        IndirizzoDestinazione.Focus()
    End Sub

    Private Sub IndirizzoDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndirizzoDestinazione.GotFocus
        LabelIndirizzoDestinazione.Visible = False
        If IndirizzoDestinazione.Text <> "" Then
            IndirizzoDestinazione.SelectAll()
        End If
    End Sub

    Private Sub IndirizzoDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndirizzoDestinazione.LostFocus
        If IndirizzoDestinazione.Text = "" Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    Private Sub IndirizzoDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IndirizzoDestinazione.TextChanged
        If IndirizzoDestinazione.Text = "" And IndirizzoDestinazione.Focused = False Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' CapDestinazione hint handlers; the value is not validated.
    ''' </summary>
    Private Sub LabelCapDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCapDestinazione.Click
        LabelCapDestinazione.Visible = False
        CapDestinazione.Focus()
    End Sub

    Private Sub CapDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapDestinazione.GotFocus
        LabelCapDestinazione.Visible = False
        If CapDestinazione.Text <> "" Then
            CapDestinazione.SelectAll()
        End If
    End Sub

    Private Sub CapDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapDestinazione.LostFocus
        If CapDestinazione.Text = "" Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
    End Sub

    Private Sub CapDestinazione_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CapDestinazione.TextChanged
        If CapDestinazione.Text = "" And CapDestinazione.Focused = False Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelComuneDestinazione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelComuneDestinazione.Click
        LabelComuneDestinazione.Visible = False
        ComuneDestinazione.Focus()
    End Sub

    Private Sub ComuneDestinazione_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuneDestinazione.GotFocus
        LabelComuneDestinazione.Visible = False
        If ComuneDestinazione.Text <> "" Then
            ComuneDestinazione.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Leaving ComuneDestinazione only sets its hint visibility from whether the text is empty.
    ''' </summary>
    Private Sub ComuneDestinazione_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComuneDestinazione.LostFocus
        If ComuneDestinazione.Text = "" Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
    End Sub

End Class
