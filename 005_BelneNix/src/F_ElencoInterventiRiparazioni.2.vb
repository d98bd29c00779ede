' Drives the filter panel of a list form: text boxes, date fields, the options Tutti,
' SoloFatturati and SoloNonFatturati, and the Stato list, each of which ends up calling
' AggiornaGriglia. Customer boxes can be filled from the in-memory TabellaAnagrafiche table held
' in DichiarazioniGenerali.DataSetGenericoDiAppoggio. A key release in the VAT or tax-code box
' first asks CercaAnagraficaDa whether an exact row exists, then CaricaDatiAnagrafica copies the
' first matching row into the five customer boxes and refreshes. Every input has a companion label
' that acts as a placeholder: hidden while the box has focus or text, and shown again when it is
' empty and unfocused. Dates are either typed and normalised on leaving, or picked through
' F_Calendario, with the shared g_DataSelezionata field passing the value in and out.
Partial Public Class F_ElencoInterventiRiparazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the customer boxes from the first TabellaAnagrafiche row that matches the box named by
    ''' CaricaDa, then refreshes. CaricaDa is expected to be Indice, Codice, PartitaIva or
    ''' CodiceFiscale; any other value skips every lookup but AggiornaGriglia still runs. When
    ''' nothing matches, the boxes keep what the user typed. Writing Text here raises the
    ''' TextChanged handlers, which update the placeholder labels, but not KeyUp, so loading a row
    ''' does not re-enter the lookup.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(CaricaDa As String)
        Select Case CaricaDa
            Case "Indice"
                ' Val keeps only the leading numeric part of the text, so the filter stays
                ' numeric: "12abc" gives Indice = 12 and an empty box gives Indice = 0. The string
                ' is a DataTable.Select filter expression, not SQL.
                Dim ArrDrAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                If ArrDrAnagrafica.Count > 0 Then
                    For Each DrAnagrafica As DataRow In ArrDrAnagrafica
                        ' Indice goes to Text through implicit conversion, while the other four
                        ' columns use ToString, which turns a DBNull value into an empty string.
                        IndiceAnagrafica.Text = DrAnagrafica.Item("Indice")
                        CodiceAnagrafica.Text = DrAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = DrAnagrafica.Item("RagioneSociale").ToString
                        PartitaIva.Text = DrAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = DrAnagrafica.Item("CodiceFiscale").ToString
                        ' Exit For stops after the first row, so when several rows share the key,
                        ' the first one returned by Select is the one loaded.
                        Exit For
                    Next
                End If
            Case "Codice"
                ' The converted code is wrapped in single quotes so the filter compares it as a
                ' string.
                Dim ArrDrAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = " & "'" & FunzioniGenerali.ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                If ArrDrAnagrafica.Count > 0 Then
                    For Each DrAnagrafica As DataRow In ArrDrAnagrafica
                        IndiceAnagrafica.Text = DrAnagrafica.Item("Indice")
                        ' Overwrites the typed code with the stored one; when the table's
                        ' CaseSensitive is False, a match typed in different letter case is
                        ' replaced by the stored spelling.
                        CodiceAnagrafica.Text = DrAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = DrAnagrafica.Item("RagioneSociale").ToString
                        PartitaIva.Text = DrAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = DrAnagrafica.Item("CodiceFiscale").ToString
                        Exit For
                    Next
                End If
            Case "PartitaIva"
                ' Matches either the exact text or the same text with an IT prefix, so typing
                ' 01234567890 also finds a row stored as IT01234567890; the box is then rewritten
                ' with the stored form, prefix included.
                Dim ArrDrAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = " & "'" & FunzioniGenerali.ConvertiInStringa(PartitaIva.Text) & "'" & " or PartitaIva = " & "'" & "IT" & FunzioniGenerali.ConvertiInStringa(PartitaIva.Text) & "'")
                If ArrDrAnagrafica.Count > 0 Then
                    For Each DrAnagrafica As DataRow In ArrDrAnagrafica
                        IndiceAnagrafica.Text = DrAnagrafica.Item("Indice")
                        CodiceAnagrafica.Text = DrAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = DrAnagrafica.Item("RagioneSociale").ToString
                        PartitaIva.Text = DrAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = DrAnagrafica.Item("CodiceFiscale").ToString
                        Exit For
                    Next
                End If
            Case "CodiceFiscale"
                ' Same quoted, exact match on CodiceFiscale, with no prefix variant.
                Dim ArrDrAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = " & "'" & FunzioniGenerali.ConvertiInStringa(CodiceFiscale.Text) & "'")
                If ArrDrAnagrafica.Count > 0 Then
                    For Each DrAnagrafica As DataRow In ArrDrAnagrafica
                        IndiceAnagrafica.Text = DrAnagrafica.Item("Indice")
                        CodiceAnagrafica.Text = DrAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = DrAnagrafica.Item("RagioneSociale").ToString
                        PartitaIva.Text = DrAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = DrAnagrafica.Item("CodiceFiscale").ToString
                        Exit For
                    Next
                End If
        End Select
        ' Runs after every branch, including an unknown CaricaDa or a search with no match.
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Fires on each key release in the VAT box. An empty box is skipped; otherwise the row is
    ''' loaded only when CercaAnagraficaDa reports an exact match, so partial input leaves the other
    ''' customer boxes untouched until the full value has been typed.
    ''' </summary>
    Private Sub PartitaIva_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles PartitaIva.KeyUp
        If PartitaIva.Text <> "" Then
            If CercaAnagraficaDa("PartitaIva") Then
                CaricaDatiAnagrafica("PartitaIva")
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same two-step check and load for the tax-code box, on every key release.
    ''' </summary>
    Private Sub CodiceFiscale_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CodiceFiscale.KeyUp
        If CodiceFiscale.Text <> "" Then
            If CercaAnagraficaDa("CodiceFiscale") Then
                CaricaDatiAnagrafica("CodiceFiscale")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reports whether at least one TabellaAnagrafiche row exactly matches the text of the box
    ''' named by CercaDa, without changing any field. The result is returned by assigning the
    ''' function name: it starts False, and any CercaDa other than PartitaIva or CodiceFiscale falls
    ''' through the Select Case and returns False.
    ''' </summary>
    Public Function CercaAnagraficaDa(CercaDa As String) As Boolean
        CercaAnagraficaDa = False
        Select Case CercaDa

            Case "PartitaIva"
                ' Exact text only; the IT-prefixed alternative that CaricaDatiAnagrafica also
                ' accepts is not part of this filter, so a value stored only with the prefix makes
                ' this return False and PartitaIva_KeyUp loads nothing.
                Dim ArrDrAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = " & "'" & FunzioniGenerali.ConvertiInStringa(PartitaIva.Text) & "'")
                If ArrDrAnagrafica.Count > 0 Then
                    CercaAnagraficaDa = True
                End If
            Case "CodiceFiscale"
                Dim ArrDrAnagrafica() As DataRow = DichiarazioniGenerali.DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = " & "'" & FunzioniGenerali.ConvertiInStringa(CodiceFiscale.Text) & "'")
                If ArrDrAnagrafica.Count > 0 Then
                    CercaAnagraficaDa = True
                End If
        End Select
    End Function

    ''' <summary>
    ''' The three filter options refresh on mouse release; a selection made from the keyboard raises
    ''' no MouseUp, so it does not refresh through these handlers.
    ''' </summary>
    Private Sub Tutti_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Tutti.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub SoloFatturati_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SoloFatturati.MouseUp
        AggiornaGriglia()
    End Sub

    Private Sub SoloNonFatturati_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles SoloNonFatturati.MouseUp
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Raised for every change of the selected index, including changes made from code, so each one
    ''' refreshes the grid.
    ''' </summary>
    Private Sub Stato_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Stato.SelectedIndexChanged
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Placeholder pattern shared by every filter box below: the label sits over its box, and
    ''' clicking it hides it and moves focus into the box.
    ''' </summary>
    Private Sub LabelNumeroDocumento_Click(sender As System.Object, e As System.EventArgs) Handles LabelNumeroDocumento.Click
        LabelNumeroDocumento.Visible = False
        NumeroDocumento.Focus()
    End Sub

    ''' <summary>
    ''' Hides the placeholder on entry and selects the existing text so the next keystroke replaces
    ''' it; SelectAll is skipped when there is nothing to select.
    ''' </summary>
    Private Sub NumeroDocumento_GotFocus(sender As System.Object, e As System.EventArgs) Handles NumeroDocumento.GotFocus
        LabelNumeroDocumento.Visible = False
        If NumeroDocumento.Text <> "" Then
            NumeroDocumento.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' On leaving, the placeholder returns only when the box is empty.
    ''' </summary>
    Private Sub NumeroDocumento_LostFocus(sender As System.Object, e As System.EventArgs) Handles NumeroDocumento.LostFocus
        If NumeroDocumento.Text = "" Then
            LabelNumeroDocumento.Visible = True
        Else
            LabelNumeroDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Covers changes made while the box has no focus, such as PulisciCampiDate clearing it: an
    ''' empty, unfocused box shows its label again. While the box has focus, the label stays hidden
    ''' even if all text is deleted.
    ''' </summary>
    Private Sub NumeroDocumento_TextChanged(sender As System.Object, e As System.EventArgs) Handles NumeroDocumento.TextChanged
        If NumeroDocumento.Text = "" And Not NumeroDocumento.Focused Then
            LabelNumeroDocumento.Visible = True
        Else
            LabelNumeroDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens F_Calendario as a modal dialog to pick the start date.
    ''' DichiarazioniGenerali.g_DataSelezionata is loaded with the current Dal text before the
    ''' dialog and read back after it closes; an empty value leaves Dal unchanged. On Error Resume
    ''' Next makes a failing statement be skipped and execution go on with the next one, so the
    ''' refresh and focus steps still run. On Error GoTo 0 turns that off before leaving.
    ''' </summary>
    Private Sub LabelDalDocumento_Click(sender As System.Object, e As System.EventArgs) Handles LabelDalDocumento.Click
        On Error Resume Next
        DichiarazioniGenerali.g_DataSelezionata = Dal.Text
        F_Calendario.ShowDialog()
        If DichiarazioniGenerali.g_DataSelezionata <> "" Then
            Dal.Text = DichiarazioniGenerali.g_DataSelezionata
        End If
        ' Refreshes right after the pick, because setting Dal.Text from code raises no KeyUp.
        AggiornaGriglia()
        ' Moving focus back raises Dal_GotFocus, which hides the label and selects the chosen
        ' date.
        Dal.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Dal_GotFocus(sender As System.Object, e As System.EventArgs) Handles Dal.GotFocus
        LabelDalDocumento.Visible = False
        If Dal.Text <> "" Then
            Dal.SelectAll()
        End If
    End Sub

    Private Sub Dal_LostFocus(sender As System.Object, e As System.EventArgs) Handles Dal.LostFocus
        ' The label is chosen from the raw text, before normalisation.
        If Dal.Text = "" Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
        ' ConvertiInData rewrites the typed value. If IsDateCris rejects the result, the box is
        ' cleared, and that assignment raises Dal_TextChanged while Dal has no focus, so the label
        ' comes back even though it was just hidden above.
        Dal.Text = FunzioniGenerali.ConvertiInData(Dal.Text)
        If FunzioniGenerali.IsDateCris(Dal.Text) = False Then
            Dal.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same empty-and-unfocused rule as NumeroDocumento_TextChanged, so a Dal cleared by LostFocus
    ''' or by a reset shows its placeholder.
    ''' </summary>
    Private Sub Dal_TextChanged(sender As System.Object, e As System.EventArgs) Handles Dal.TextChanged
        If Dal.Text = "" And Not Dal.Focused Then
            LabelDalDocumento.Visible = True
        Else
            LabelDalDocumento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same calendar round trip as LabelDalDocumento_Click, for the end date in Al.
    ''' g_DataSelezionata is overwritten with the Al text first, so a value left there by the
    ''' previous pick is not reused.
    ''' </summary>
    Private Sub LabelAlDocumento_Click(sender As System.Object, e As System.EventArgs) Handles LabelAlDocumento.Click
        On Error Resume Next
        DichiarazioniGenerali.g_DataSelezionata = Al.Text
        F_Calendario.ShowDialog()
        If DichiarazioniGenerali.g_DataSelezionata <> "" Then
            Al.Text = DichiarazioniGenerali.g_DataSelezionata
        End If
        AggiornaGriglia()
        Al.Focus()
        On Error GoTo 0
    End Sub

    Private Sub Al_GotFocus(sender As System.Object, e As System.EventArgs) Handles Al.GotFocus
        LabelAlDocumento.Visible = False
        If Al.Text <> "" Then
            Al.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Same order as Dal_LostFocus: label from the raw text, then normalisation, then clearing an
    ''' invalid date, which brings the label back through Al_TextChanged.
    ''' </summary>
    Private Sub Al_LostFocus(sender As System.Object, e As System.EventArgs) Handles Al.LostFocus
        If Al.Text = "" Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
        Al.Text = FunzioniGenerali.ConvertiInData(Al.Text)
        If FunzioniGenerali.IsDateCris(Al.Text) = False Then
            Al.Text = ""
        End If
    End Sub

    Private Sub Al_TextChanged(sender As System.Object, e As System.EventArgs) Handles Al.TextChanged
        If Al.Text = "" And Not Al.Focused Then
            LabelAlDocumento.Visible = True
        Else
            LabelAlDocumento.Visible = False
        End If
    End Sub


    Private Sub LabelCodice_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceAnagrafica.Focus()
    End Sub

    Private Sub CodiceAnagrafica_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.GotFocus
        LabelCodice.Visible = False
        If CodiceAnagrafica.Text <> "" Then
            CodiceAnagrafica.SelectAll()
        End If

    End Sub

    Private Sub CodiceAnagrafica_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.LostFocus
        If CodiceAnagrafica.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Also fires when CaricaDatiAnagrafica or PulisciCampiRagioneSociale writes the box, which
    ''' keeps the placeholder in step with loaded or cleared values.
    ''' </summary>
    Private Sub CodiceAnagrafica_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceAnagrafica.TextChanged
        If CodiceAnagrafica.Text = "" And Not CodiceAnagrafica.Focused Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    Private Sub LabelRagioneSociale_Click(sender As System.Object, e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False
        If RagioneSociale.Text <> "" Then
            RagioneSociale.SelectAll()
        End If
    End Sub

    Private Sub RagioneSociale_LostFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.LostFocus
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub RagioneSociale_TextChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.TextChanged
        If RagioneSociale.Text = "" And Not RagioneSociale.Focused Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If
    End Sub

    Private Sub LabelPartitaIva_Click(sender As System.Object, e As System.EventArgs) Handles LabelPartitaIva.Click
        LabelPartitaIva.Visible = False
        PartitaIva.Focus()
    End Sub

    ''' <summary>
    ''' Because the text is selected on entry, the first key typed in a filled VAT box replaces the
    ''' whole value before PartitaIva_KeyUp runs its lookup.
    ''' </summary>
    Private Sub PartitaIva_GotFocus(sender As System.Object, e As System.EventArgs) Handles PartitaIva.GotFocus
        LabelPartitaIva.Visible = False
        If PartitaIva.Text <> "" Then
            PartitaIva.SelectAll()
        End If
    End Sub

    Private Sub PartitaIva_LostFocus(sender As System.Object, e As System.EventArgs) Handles PartitaIva.LostFocus
        If PartitaIva.Text = "" Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' When CaricaDatiAnagrafica writes the stored VAT value during typing, the box still has
    ''' focus, so the label stays hidden.
    ''' </summary>
    Private Sub PartitaIva_TextChanged(sender As System.Object, e As System.EventArgs) Handles PartitaIva.TextChanged
        If PartitaIva.Text = "" And Not PartitaIva.Focused Then
            LabelPartitaIva.Visible = True
        Else
            LabelPartitaIva.Visible = False
        End If
    End Sub

    Private Sub LabelCodiceFiscale_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodiceFiscale.Click
        LabelCodiceFiscale.Visible = False
        CodiceFiscale.Focus()
    End Sub

    Private Sub CodiceFiscale_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.GotFocus
        LabelCodiceFiscale.Visible = False
        If CodiceFiscale.Text <> "" Then
            CodiceFiscale.SelectAll()
        End If
    End Sub

    Private Sub CodiceFiscale_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.LostFocus
        If CodiceFiscale.Text = "" Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
    End Sub

    Private Sub CodiceFiscale_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceFiscale.TextChanged
        If CodiceFiscale.Text = "" And Not CodiceFiscale.Focused Then
            LabelCodiceFiscale.Visible = True
        Else
            LabelCodiceFiscale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Destination boxes follow the same placeholder pattern; unlike the customer boxes, each of
    ''' them also refreshes the grid on every key release through the KeyUp handlers further down.
    ''' </summary>
    Private Sub LabelCodiceDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodiceDestinazione.Click
        LabelCodiceDestinazione.Visible = False
        CodiceDestinazione.Focus()
    End Sub

    Private Sub CodiceDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceDestinazione.GotFocus
        LabelCodiceDestinazione.Visible = False
        If CodiceDestinazione.Text <> "" Then
            CodiceDestinazione.SelectAll()
        End If
    End Sub

    Private Sub CodiceDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceDestinazione.LostFocus
        If CodiceDestinazione.Text = "" Then
            LabelCodiceDestinazione.Visible = True
        Else
            LabelCodiceDestinazione.Visible = False
        End If
    End Sub


    Private Sub CodiceDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceDestinazione.TextChanged
        If CodiceDestinazione.Text = "" And Not CodiceDestinazione.Focused Then
            LabelCodiceDestinazione.Visible = True
        Else
            LabelCodiceDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelDestinazione.Click
        LabelDestinazione.Visible = False
        RagioneSocialeDestinazione.Focus()
    End Sub

    Private Sub RagioneSocialeDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSocialeDestinazione.GotFocus
        LabelDestinazione.Visible = False
        If RagioneSocialeDestinazione.Text <> "" Then
            RagioneSocialeDestinazione.SelectAll()
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles RagioneSocialeDestinazione.LostFocus
        If RagioneSocialeDestinazione.Text = "" Then
            LabelDestinazione.Visible = True
        Else
            LabelDestinazione.Visible = False
        End If
    End Sub

    Private Sub RagioneSocialeDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSocialeDestinazione.TextChanged
        If RagioneSocialeDestinazione.Text = "" And Not RagioneSocialeDestinazione.Focused Then
            LabelDestinazione.Visible = True
        Else
            LabelDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelIndirizzoDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelIndirizzoDestinazione.Click
        LabelIndirizzoDestinazione.Visible = False
        IndirizzoDestinazione.Focus()
    End Sub

    Private Sub IndirizzoDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles IndirizzoDestinazione.GotFocus
        LabelIndirizzoDestinazione.Visible = False
        If IndirizzoDestinazione.Text <> "" Then
            IndirizzoDestinazione.SelectAll()
        End If
    End Sub

    Private Sub IndirizzoDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles IndirizzoDestinazione.LostFocus
        If IndirizzoDestinazione.Text = "" Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    Private Sub IndirizzoDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles IndirizzoDestinazione.TextChanged
        If IndirizzoDestinazione.Text = "" And Not IndirizzoDestinazione.Focused Then
            LabelIndirizzoDestinazione.Visible = True
        Else
            LabelIndirizzoDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelCapDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelCapDestinazione.Click
        LabelCapDestinazione.Visible = False
        CapDestinazione.Focus()
    End Sub

    Private Sub CapDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles CapDestinazione.GotFocus
        LabelCapDestinazione.Visible = False
        If CapDestinazione.Text <> "" Then
            CapDestinazione.SelectAll()
        End If
    End Sub

    Private Sub CapDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles CapDestinazione.LostFocus
        If CapDestinazione.Text = "" Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
    End Sub

    Private Sub CapDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles CapDestinazione.TextChanged
        If CapDestinazione.Text = "" And Not CapDestinazione.Focused Then
            LabelCapDestinazione.Visible = True
        Else
            LabelCapDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelComuneDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelComuneDestinazione.Click
        LabelComuneDestinazione.Visible = False
        ComuneDestinazione.Focus()
    End Sub

    Private Sub ComuneDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles ComuneDestinazione.GotFocus
        LabelComuneDestinazione.Visible = False
        If ComuneDestinazione.Text <> "" Then
            ComuneDestinazione.SelectAll()
        End If
    End Sub

    Private Sub ComuneDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles ComuneDestinazione.LostFocus
        If ComuneDestinazione.Text = "" Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
    End Sub


    Private Sub ComuneDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComuneDestinazione.TextChanged
        If ComuneDestinazione.Text = "" And Not ComuneDestinazione.Focused Then
            LabelComuneDestinazione.Visible = True
        Else
            LabelComuneDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelProvinciaDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelProvinciaDestinazione.Click
        LabelProvinciaDestinazione.Visible = False
        ProvinciaDestinazione.Focus()
    End Sub

    Private Sub ProvinciaDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles ProvinciaDestinazione.GotFocus
        LabelProvinciaDestinazione.Visible = False
        If ProvinciaDestinazione.Text <> "" Then
            ProvinciaDestinazione.SelectAll()
        End If
    End Sub

    Private Sub ProvinciaDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles ProvinciaDestinazione.LostFocus
        If ProvinciaDestinazione.Text = "" Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    Private Sub ProvinciaDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles ProvinciaDestinazione.TextChanged
        If ProvinciaDestinazione.Text = "" And Not ProvinciaDestinazione.Focused Then
            LabelProvinciaDestinazione.Visible = True
        Else
            LabelProvinciaDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' StatoDestinazione is an input separate from the Stato list; only Stato refreshes on an index
    ''' change, while this box refreshes through its KeyUp handler.
    ''' </summary>
    Private Sub LabelStatoDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelStatoDestinazione.Click
        LabelStatoDestinazione.Visible = False
        StatoDestinazione.Focus()
    End Sub

    Private Sub StatoDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles StatoDestinazione.GotFocus
        LabelStatoDestinazione.Visible = False
        If StatoDestinazione.Text <> "" Then
            StatoDestinazione.SelectAll()
        End If
    End Sub

    Private Sub StatoDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles StatoDestinazione.LostFocus
        If StatoDestinazione.Text = "" Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub

    Private Sub StatoDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles StatoDestinazione.TextChanged
        If StatoDestinazione.Text = "" And Not StatoDestinazione.Focused Then
            LabelStatoDestinazione.Visible = True
        Else
            LabelStatoDestinazione.Visible = False
        End If
    End Sub

    Private Sub LabelCodiceArticolo_Click(sender As System.Object, e As System.EventArgs) Handles LabelCodiceArticolo.Click
        LabelCodiceArticolo.Visible = False
        CodiceArticolo.Focus()
    End Sub

    Private Sub CodiceArticolo_GotFocus(sender As System.Object, e As System.EventArgs) Handles CodiceArticolo.GotFocus
        LabelCodiceArticolo.Visible = False
        If CodiceArticolo.Text <> "" Then
            CodiceArticolo.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Refreshes on every key release, including keys such as arrows or Shift that leave the text
    ''' unchanged, so each keystroke costs one AggiornaGriglia call.
    ''' </summary>
    Private Sub CodiceArticolo_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CodiceArticolo.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub CodiceArticolo_LostFocus(sender As System.Object, e As System.EventArgs) Handles CodiceArticolo.LostFocus
        If CodiceArticolo.Text = "" Then
            LabelCodiceArticolo.Visible = True
        Else
            LabelCodiceArticolo.Visible = False
        End If
    End Sub


    Private Sub CodiceArticolo_TextChanged(sender As System.Object, e As System.EventArgs) Handles CodiceArticolo.TextChanged
        If CodiceArticolo.Text = "" And Not CodiceArticolo.Focused Then
            LabelCodiceArticolo.Visible = True
        Else
            LabelCodiceArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelDescrizioneArticolo_Click(sender As System.Object, e As System.EventArgs) Handles LabelDescrizioneArticolo.Click
        LabelDescrizioneArticolo.Visible = False
        DescrizioneArticolo.Focus()
    End Sub

    Private Sub DescrizioneArticolo_GotFocus(sender As System.Object, e As System.EventArgs) Handles DescrizioneArticolo.GotFocus
        LabelDescrizioneArticolo.Visible = False
        If DescrizioneArticolo.Text <> "" Then
            DescrizioneArticolo.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Same per-key refresh as CodiceArticolo_KeyUp.
    ''' </summary>
    Private Sub DescrizioneArticolo_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DescrizioneArticolo.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub DescrizioneArticolo_LostFocus(sender As System.Object, e As System.EventArgs) Handles DescrizioneArticolo.LostFocus
        If DescrizioneArticolo.Text = "" Then
            LabelDescrizioneArticolo.Visible = True
        Else
            LabelDescrizioneArticolo.Visible = False
        End If
    End Sub


    Private Sub DescrizioneArticolo_TextChanged(sender As System.Object, e As System.EventArgs) Handles DescrizioneArticolo.TextChanged
        If DescrizioneArticolo.Text = "" And Not DescrizioneArticolo.Focused Then
            LabelDescrizioneArticolo.Visible = True
        Else
            LabelDescrizioneArticolo.Visible = False
        End If
    End Sub

    Private Sub LabelTelefonoDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles LabelTelefonoDestinazione.Click
        LabelTelefonoDestinazione.Visible = False
        TelefonoDestinazione.Focus()
    End Sub

    Private Sub TelefonoDestinazione_GotFocus(sender As System.Object, e As System.EventArgs) Handles TelefonoDestinazione.GotFocus
        LabelTelefonoDestinazione.Visible = False
        If TelefonoDestinazione.Text <> "" Then
            TelefonoDestinazione.SelectAll()
        End If
    End Sub

    Private Sub TelefonoDestinazione_LostFocus(sender As System.Object, e As System.EventArgs) Handles TelefonoDestinazione.LostFocus
        If TelefonoDestinazione.Text = "" Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub

    Private Sub TelefonoDestinazione_TextChanged(sender As System.Object, e As System.EventArgs) Handles TelefonoDestinazione.TextChanged
        If TelefonoDestinazione.Text = "" And Not TelefonoDestinazione.Focused Then
            LabelTelefonoDestinazione.Visible = True
        Else
            LabelTelefonoDestinazione.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Empties the five customer boxes without refreshing; ResetRagioneSociale_Click calls
    ''' AggiornaGriglia right after. Each cleared box raises its TextChanged handler, which shows
    ''' the placeholder when that box is unfocused; IndiceAnagrafica has no placeholder handling in
    ''' this file.
    ''' </summary>
    Public Sub PulisciCampiRagioneSociale()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
    End Sub

    ''' <summary>
    ''' Clears both date bounds and the document number; like PulisciCampiRagioneSociale, it leaves
    ''' the refresh to the caller.
    ''' </summary>
    Public Sub PulisciCampiDate()
        Dal.Text = ""
        Al.Text = ""
        NumeroDocumento.Text = ""
    End Sub

    Private Sub ResetRagioneSociale_Click(sender As System.Object, e As System.EventArgs) Handles ResetRagioneSociale.Click
        PulisciCampiRagioneSociale()
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clears all eight destination boxes, then refreshes once; setting Text from code raises no
    ''' KeyUp, so the per-field refresh handlers do not run while clearing.
    ''' </summary>
    Private Sub ResetDestinazione_Click(sender As System.Object, e As System.EventArgs) Handles ResetDestinazione.Click
        CodiceDestinazione.Text = ""
        RagioneSocialeDestinazione.Text = ""
        IndirizzoDestinazione.Text = ""
        CapDestinazione.Text = ""
        ComuneDestinazione.Text = ""
        ProvinciaDestinazione.Text = ""
        StatoDestinazione.Text = ""
        TelefonoDestinazione.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Clears the date group through PulisciCampiDate, then refreshes once.
    ''' </summary>
    Private Sub ResetDate_Click(sender As System.Object, e As System.EventArgs) Handles ResetDate.Click
        PulisciCampiDate()
        NumeroDocumento.Text = ""
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Each destination box refreshes on every key release, as the article boxes do, so the grid
    ''' follows each keystroke.
    ''' </summary>
    Private Sub CodiceDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CodiceDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub RagioneSocialeDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles RagioneSocialeDestinazione.KeyUp
        AggiornaGriglia()
    End Sub


    Private Sub IndirizzoDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles IndirizzoDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub CapDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CapDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub ComuneDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComuneDestinazione.KeyUp
        AggiornaGriglia()
    End Sub


    Private Sub ProvinciaDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ProvinciaDestinazione.KeyUp
        AggiornaGriglia()
    End Sub

    Private Sub StatoDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles StatoDestinazione.KeyUp
        AggiornaGriglia()
        End Sub

    ''' <summary>
    ''' Last destination box, with the same per-key refresh.
    ''' </summary>
    Private Sub TelefonoDestinazione_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TelefonoDestinazione.KeyUp
        AggiornaGriglia()
    End Sub
    
End Class
