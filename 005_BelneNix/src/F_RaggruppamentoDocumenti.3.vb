' Drives a form that collects the data for grouping several source documents or interventions into
' one target document. The Load handler restores saved checkbox options and document codes,
' proposes a date range, and fills the combo boxes from the database and the shared
' DataSetGenericoDiAppoggio tables. It then refreshes the grids once, at the end. Code combo boxes
' are filled in step with their label combo boxes so one SelectedIndex can be copied to the other.
' Several routines use the shared g_Comando, ConnessioneDB, g_DataSelezionata and g_* flags, so
' they depend on state owned outside the form.
Imports MySql.Data.MySqlClient

Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub F_RaggruppamentoDocumenti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Checkbox states are persisted as integers and restored through Converti10 before any
        ' list is filled, so options chosen in an earlier session are in place when the grids are
        ' first built.
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Raggruppamento Documenti / Interventi"

        GrigliaDocumenti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaDocumenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaDocumenti.DefaultCellStyle.ForeColor = Color.Black

        OmettiRiferimenti.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_OmettiRiferimenti"))
        RiportaDestinazioneMerce.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_RiportaDestinazioneMerce"))
        SoloRigheConPrezzo.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_SoloRigheConPrezzo"))
        SoloTotaleDocumento.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_SoloTotaleDocumento"))
        ImpostaFatturato.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_ImpostaFatturato"))
        NonInserireRigaVuota.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_NonInserireRigaVuota"))
        RiportaDescrizioneIntervento.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_RiportaDescrizioneIntervento"))
        ProponiMesePrecedente.Checked = Converti10(LeggiVarInteger("F_RaggruppamentoDocumenti_ProponiMesePrecedente"))

        ' With ProponiMesePrecedente set, the range becomes the whole previous month: the first of
        ' the current month minus one day gives the last day of the previous month, and Dal takes
        ' the first day of that month. Run in March, this gives the first and last days of
        ' February. Run in January, it crosses into December of the previous year. Otherwise only
        ' Dal moves, to the first of January, and Al keeps its current text.
        If ProponiMesePrecedente.Checked = True Then
            Al.Text = DateAdd(DateInterval.Day, -1, DateValue("01/" & Now.Month & "/" & Now.Year))
            Dal.Text = "01/" & DateValue(Al.Text).Month & "/" & DateValue(Al.Text).Year
        Else
            Dal.Text = "01/01/" & Year(Now.Date)
        End If

        ' Tipologia is set while NonEffettuareSelectedIndexChangedTipologia is True, and the flag
        ' is cleared right after. Later user changes to Tipologia therefore see it False.
        NonEffettuareSelectedIndexChangedTipologia = True
        Tipologia.Text = "Documenti"
        NonEffettuareSelectedIndexChangedTipologia = False

        ' NonFareAggiornaGriglia stays True while the combo boxes are filled, which can fire
        ' change events. It is cleared only before the single explicit AggiornaGriglia call below.
        NonFareAggiornaGriglia = True

        DataDocumentoArrivo.Text = Now.Date
        CaricaParametriDocumento()
        CaricaDocumenti()

        ' Saved codes are applied after CaricaDocumenti, so they replace the predefined document
        ' chosen there. An empty saved value leaves that default in place.
        If LeggiVarString("F_RaggruppamentoDocumenti_CodiceDocumentoPartenza") <> "" Then CodiceDocumentoPartenza.Text = LeggiVarString("F_RaggruppamentoDocumenti_CodiceDocumentoPartenza")
        If LeggiVarString("F_RaggruppamentoDocumenti_CodiceDocumentoArrivo") <> "" Then CodiceDocumentoArrivo.Text = LeggiVarString("F_RaggruppamentoDocumenti_CodiceDocumentoArrivo")

        CaricaPagamenti()

        CaricaComboCommesse()

        ' The agent lists are filled only when g_EsistenzaAgenti is set. Otherwise the whole agent
        ' group box is disabled.
        If g_EsistenzaAgenti = True Then
            CaricaAgenti()
            GroupBoxAgente.Enabled = True
        Else
            GroupBoxAgente.Enabled = False
        End If

        CaricaCausale()

        NonFareAggiornaGriglia = False

        ' The proposed target number is computed after NonFareAggiornaGriglia is lowered and all
        ' lists are loaded, and before the two grids are refreshed.
        ProponiNumeroDocumentoArrivo()

        AggiornaGriglia()

        AggiornaGrigliaDocumentiDaRaggruppare()

    End Sub

    ''' <summary>
    ''' Fills CodiceAgente and Agente from the in-memory TabellaAgenti table, with no database
    ''' query. Index i in one list matches index i in the other, and both start with a blank entry
    ''' at index 0 so that no agent can be chosen. With On Error Resume Next, a missing table or
    ''' column leaves the lists partly filled without raising.
    ''' </summary>
    Public Sub CaricaAgenti()

        On Error Resume Next

        Dim Indice As Integer
        Dim Temp As String

        ' Text is saved and restored around Items.Clear so that the value on screen survives the
        ' reload.
        Temp = Agente.Text
        Agente.Text = ""
        Agente.Items.Clear()
        Agente.Text = Temp

        Temp = CodiceAgente.Text
        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()
        CodiceAgente.Text = Temp

        CodiceAgente.Items.Add("")
        Agente.Items.Add("")

        For Indice = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1

            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Indice).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Indice).Item("Agente"))

        Next

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Lists each distinct Causale from rows of TabellaDocumenti with Indice &gt; 0, in sorted
    ''' order. Grouping by Causale makes MIN(Causale) just that value, so each group gives one
    ''' entry. Null and empty values are skipped, which leaves the manually added blank as the only
    ''' empty item. Unlike the other loaders, the current text is not kept. Errors are swallowed, so
    ''' a failed query leaves only the blank entry.
    ''' </summary>
    Public Sub CaricaCausale()

        On Error Resume Next

        Dim mycommand As New MySqlCommand

        Dim MyReader As MySqlDataReader

        Causale.Text = ""
        Causale.Items.Clear()

        Causale.Items.Add("")

        g_Comando = " select MIN(Causale) as PrimoCausale from TabellaDocumenti where Indice > 0 group by Causale ORDER by Causale "

        mycommand.CommandText = g_Comando
        mycommand.Connection = ConnessioneDB


        MyReader = mycommand.ExecuteReader

        If MyReader.HasRows Then
            Do While MyReader.Read

                If Not IsDBNull(MyReader("PrimoCausale")) Then

                    If MyReader("PrimoCausale") <> "" Then
                        Causale.Items.Add(MyReader("PrimoCausale"))
                    End If
                End If
            Loop
        End If

        MyReader.Close()

        On Error GoTo 0

    End Sub

    Private Sub Chiudi_Click(sender As Object, e As EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter looks up the customer by code only when IndiceAnagrafica is empty or zero (Val of ""
    ''' is 0), so an already loaded record is not reloaded. Focus then moves to RagioneSociale.
    ''' </summary>
    Private Sub CodiceAnagrafica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress

        Select Case CShort(Asc(e.KeyChar))

            Case Keys.Enter
                If Val(IndiceAnagrafica.Text) = 0 Then
                    CaricaDatiAnagrafica("Codice")
                End If
                RagioneSociale.Focus()
        End Select

        ' Marking character 13 as handled stops the Enter key from reaching the text box after
        ' focus has moved. This same pattern is repeated in the handlers below.
        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    ''' <summary>
    ''' Enter moves through the address fields in the order Indirizzo, Cap, Comune, Provincia,
    ''' PartitaIva, CodiceFiscale, Stato. The chain continues in Cap_KeyPress and the handlers that
    ''' follow.
    ''' </summary>
    Private Sub Indirizzo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Indirizzo.KeyPress

        Select Case CShort(Asc(e.KeyChar))

            Case Keys.Enter

                Cap.Focus()

        End Select

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub Comune_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Comune.KeyPress

        Select Case CShort(Asc(e.KeyChar))

            Case Keys.Enter

                Provincia.Focus()

        End Select

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub Provincia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Provincia.KeyPress

        Select Case CShort(Asc(e.KeyChar))

            Case Keys.Enter

                PartitaIva.Focus()

        End Select

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub PartitaIva_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PartitaIva.KeyPress

        Select Case CShort(Asc(e.KeyChar))

            Case Keys.Enter

                CodiceFiscale.Focus()

        End Select

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub Cap_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Cap.KeyPress

        Select Case CShort(Asc(e.KeyChar))

            Case Keys.Enter

                Comune.Focus()

        End Select

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    Private Sub CodiceFiscale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceFiscale.KeyPress

        Select Case CShort(Asc(e.KeyChar))

            Case Keys.Enter

                Stato.Focus()

        End Select

        e.Handled = Convert.ToInt32(e.KeyChar) = 13

    End Sub

    ''' <summary>
    ''' Clears the customer fields but not CodicePagamento and Pagamento, which CaricaDatiAnagrafica
    ''' fills. It does not refresh the grid.
    ''' </summary>
    Public Sub PulisciCampiAnagrafica()

        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        Indirizzo.Text = ""
        Cap.Text = ""
        Comune.Text = ""
        Provincia.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
        Stato.Text = ""
        CodiceUfficio.Text = ""
        PEC.Text = ""

    End Sub

    ''' <summary>
    ''' Loads one customer from the in-memory TabellaAnagrafiche table. CaricaDa chooses the key:
    ''' "Indice", "Codice", "PartitaIva" or "CodiceFiscale". Only the first matching row is used,
    ''' because of Exit For. When nothing matches, or CaricaDa is any other string, the fields keep
    ''' their current values. AggiornaGriglia runs in every case.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(CaricaDa As String)

        Dim TrovatiAnagrafica() As DataRow
        Dim AppoggioTrovatiAnagrafica As DataRow

        Select Case CaricaDa
            Case "Indice"

                ' Val turns non-numeric text into 0, so the filter then searches for Indice = 0.
                TrovatiAnagrafica = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")

                If TrovatiAnagrafica.Count > 0 Then

                    For Each AppoggioTrovatiAnagrafica In TrovatiAnagrafica

                        IndiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Indice")
                        CodiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = AppoggioTrovatiAnagrafica.Item("RagioneSociale").ToString
                        Indirizzo.Text = AppoggioTrovatiAnagrafica.Item("Indirizzo").ToString
                        Cap.Text = AppoggioTrovatiAnagrafica.Item("Cap").ToString
                        Comune.Text = AppoggioTrovatiAnagrafica.Item("Comune").ToString
                        Provincia.Text = AppoggioTrovatiAnagrafica.Item("Provincia").ToString
                        PartitaIva.Text = AppoggioTrovatiAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = AppoggioTrovatiAnagrafica.Item("CodiceFiscale").ToString
                        Stato.Text = AppoggioTrovatiAnagrafica.Item("Stato").ToString
                        CodiceUfficio.Text = AppoggioTrovatiAnagrafica.Item("CodiceUfficio").ToString
                        PEC.Text = AppoggioTrovatiAnagrafica.Item("PEC").ToString
                        CodicePagamento.Text = AppoggioTrovatiAnagrafica.Item("CodicePagamento").ToString
                        Pagamento.Text = AppoggioTrovatiAnagrafica.Item("Pagamento").ToString

                        Exit For
                    Next

                End If

            Case "Codice"

                TrovatiAnagrafica = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")

                If TrovatiAnagrafica.Count > 0 Then

                    For Each AppoggioTrovatiAnagrafica In TrovatiAnagrafica

                        IndiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Indice")
                        CodiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = AppoggioTrovatiAnagrafica.Item("RagioneSociale").ToString
                        Indirizzo.Text = AppoggioTrovatiAnagrafica.Item("Indirizzo").ToString
                        Cap.Text = AppoggioTrovatiAnagrafica.Item("Cap").ToString
                        Comune.Text = AppoggioTrovatiAnagrafica.Item("Comune").ToString
                        Provincia.Text = AppoggioTrovatiAnagrafica.Item("Provincia").ToString
                        PartitaIva.Text = AppoggioTrovatiAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = AppoggioTrovatiAnagrafica.Item("CodiceFiscale").ToString
                        Stato.Text = AppoggioTrovatiAnagrafica.Item("Stato").ToString
                        CodiceUfficio.Text = AppoggioTrovatiAnagrafica.Item("CodiceUfficio").ToString
                        PEC.Text = AppoggioTrovatiAnagrafica.Item("PEC").ToString
                        CodicePagamento.Text = AppoggioTrovatiAnagrafica.Item("CodicePagamento").ToString
                        Pagamento.Text = AppoggioTrovatiAnagrafica.Item("Pagamento").ToString

                        Exit For
                    Next

                End If

            Case "PartitaIva"

                ' A VAT number is matched as typed or with an "IT" prefix. Typing 01234567890
                ' finds a stored "01234567890" or "IT01234567890", and the stored form is then
                ' copied back into the field.
                TrovatiAnagrafica = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "' or PartitaIva = 'IT" & ConvertiInStringa(PartitaIva.Text) & "'")

                If TrovatiAnagrafica.Count > 0 Then

                    For Each AppoggioTrovatiAnagrafica In TrovatiAnagrafica
                        IndiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Indice")
                        CodiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = AppoggioTrovatiAnagrafica.Item("RagioneSociale").ToString
                        Indirizzo.Text = AppoggioTrovatiAnagrafica.Item("Indirizzo").ToString
                        Cap.Text = AppoggioTrovatiAnagrafica.Item("Cap").ToString
                        Comune.Text = AppoggioTrovatiAnagrafica.Item("Comune").ToString
                        Provincia.Text = AppoggioTrovatiAnagrafica.Item("Provincia").ToString
                        PartitaIva.Text = AppoggioTrovatiAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = AppoggioTrovatiAnagrafica.Item("CodiceFiscale").ToString
                        Stato.Text = AppoggioTrovatiAnagrafica.Item("Stato").ToString
                        CodiceUfficio.Text = AppoggioTrovatiAnagrafica.Item("CodiceUfficio").ToString
                        PEC.Text = AppoggioTrovatiAnagrafica.Item("PEC").ToString
                        CodicePagamento.Text = AppoggioTrovatiAnagrafica.Item("CodicePagamento").ToString
                        Pagamento.Text = AppoggioTrovatiAnagrafica.Item("Pagamento").ToString

                        Exit For
                    Next

                End If

            Case "CodiceFiscale"

                TrovatiAnagrafica = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")

                If TrovatiAnagrafica.Count > 0 Then

                    For Each AppoggioTrovatiAnagrafica In TrovatiAnagrafica

                        IndiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Indice")
                        CodiceAnagrafica.Text = AppoggioTrovatiAnagrafica.Item("Codice").ToString
                        RagioneSociale.Text = AppoggioTrovatiAnagrafica.Item("RagioneSociale").ToString
                        Indirizzo.Text = AppoggioTrovatiAnagrafica.Item("Indirizzo").ToString
                        Cap.Text = AppoggioTrovatiAnagrafica.Item("Cap").ToString
                        Comune.Text = AppoggioTrovatiAnagrafica.Item("Comune").ToString
                        Provincia.Text = AppoggioTrovatiAnagrafica.Item("Provincia").ToString
                        PartitaIva.Text = AppoggioTrovatiAnagrafica.Item("PartitaIva").ToString
                        CodiceFiscale.Text = AppoggioTrovatiAnagrafica.Item("CodiceFiscale").ToString
                        Stato.Text = AppoggioTrovatiAnagrafica.Item("Stato").ToString
                        CodiceUfficio.Text = AppoggioTrovatiAnagrafica.Item("CodiceUfficio").ToString
                        PEC.Text = AppoggioTrovatiAnagrafica.Item("PEC").ToString
                        CodicePagamento.Text = AppoggioTrovatiAnagrafica.Item("CodicePagamento").ToString
                        Pagamento.Text = AppoggioTrovatiAnagrafica.Item("Pagamento").ToString

                        Exit For
                    Next

                End If

        End Select

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Reloads the source and target document code combos and their label combos (Doc, DocArrivo)
    ''' from active document types joined with their parameters. The rows are ordered by
    ''' DocumentoDaTerzi and then by Ordinamento or OrdinamentoIngresso, depending on that flag.
    ''' Rows of tipologia "Fattura Conto Terzi" are left out of all four lists. There is no error
    ''' trap here, so database errors propagate to the caller.
    ''' </summary>
    Public Sub CaricaDocumenti()

        Dim mycommand As New MySqlCommand

        Dim MyReader As MySqlDataReader
        Dim Temp As String

        ' Each combo keeps its current text across Items.Clear. A value already present, such as a
        ' code restored earlier, prevents the predefined document from replacing it below.
        Temp = CodiceDocumentoPartenza.Text
        CodiceDocumentoPartenza.Text = ""
        CodiceDocumentoPartenza.Items.Clear()
        CodiceDocumentoPartenza.Text = Temp

        Temp = CodiceDocumentoArrivo.Text
        CodiceDocumentoArrivo.Text = ""
        CodiceDocumentoArrivo.Items.Clear()
        CodiceDocumentoArrivo.Text = Temp

        Temp = Doc.Text
        Doc.Text = ""
        Doc.Items.Clear()
        Doc.Text = Temp

        Temp = DocArrivo.Text
        DocArrivo.Text = ""
        DocArrivo.Items.Clear()
        DocArrivo.Text = Temp

        g_Comando = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice where Attivo = 1 ORDER BY DocumentoDaTerzi, IF(DocumentoDaTerzi = 0, Ordinamento, OrdinamentoIngresso) "

        mycommand.CommandText = g_Comando
        mycommand.Connection = ConnessioneDB

        MyReader = mycommand.ExecuteReader

        If MyReader.HasRows Then
            Do While MyReader.Read

                If MyReader("Tipologia") <> "Fattura Conto Terzi" Then
                    CodiceDocumentoPartenza.Items.Add(MyReader("Codice"))
                    CodiceDocumentoArrivo.Items.Add(MyReader("Codice"))

                    ' Labels are added in the same order as codes, so a code's index is also the
                    ' index of its "Documento  (Codice)" label.
                    Doc.Items.Add(MyReader("Documento") & "  (" & MyReader("Codice") & ")")
                    DocArrivo.Items.Add(MyReader("Documento") & "  (" & MyReader("Codice") & ")")

                    ' Only the first predefined row fills an empty combo, and its index is copied
                    ' to the label combo. Setting this Text can raise
                    ' CodiceDocumentoPartenza_SelectedIndexChanged. During Load that happens while
                    ' NonFareAggiornaGriglia is True.
                    If MyReader("Predefinito") = 1 And MyReader("Attivo") = 1 And CodiceDocumentoPartenza.Text = "" Then
                        CodiceDocumentoPartenza.Text = MyReader("Codice")
                        Doc.SelectedIndex = CodiceDocumentoPartenza.SelectedIndex
                    End If

                    If MyReader("Predefinito") = 1 And MyReader("Attivo") = 1 And CodiceDocumentoArrivo.Text = "" Then
                        CodiceDocumentoArrivo.Text = MyReader("Codice")
                        DocArrivo.SelectedIndex = CodiceDocumentoArrivo.SelectedIndex
                    End If

                End If

            Loop
        End If

        MyReader.Close()

    End Sub

    ''' <summary>
    ''' Shows the description of the chosen source code from the in-memory TabellaTipologieDocumenti
    ''' table. With no match, TipoDocumentoPartenza keeps its previous text.
    ''' </summary>
    Public Sub CaricaTipoDocumento()

        Dim TrovatiTipoDocumento() As DataRow
        Dim AppoggioTrovatiTipoDocumento As DataRow

        TrovatiTipoDocumento = DataSetGenericoDiAppoggio.Tables("TabellaTipologieDocumenti").Select("Codice = '" & ConvertiInStringa(CodiceDocumentoPartenza.Text) & "'")

        If TrovatiTipoDocumento.Count > 0 Then
            For Each AppoggioTrovatiTipoDocumento In TrovatiTipoDocumento
                TipoDocumentoPartenza.Text = AppoggioTrovatiTipoDocumento.Item("Documento")
                Exit For
            Next
        End If

    End Sub

    ''' <summary>
    ''' Saves the source code under the same key that the Load handler reads, so the choice is
    ''' proposed next time.
    ''' </summary>
    Private Sub CodiceDocumentoPartenza_LostFocus(sender As Object, e As EventArgs) Handles CodiceDocumentoPartenza.LostFocus
        ScriviVarString("F_RaggruppamentoDocumenti_CodiceDocumentoPartenza", CodiceDocumentoPartenza.Text)
    End Sub

    ''' <summary>
    ''' Keeps Doc on the same index as the code combo. An index of -1 clears Doc's selection too.
    ''' The type description and grid are then refreshed to match.
    ''' </summary>
    Private Sub CodiceDocumentoPartenza_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CodiceDocumentoPartenza.SelectedIndexChanged

        Doc.SelectedIndex = CodiceDocumentoPartenza.SelectedIndex

        CaricaTipoDocumento()

        AggiornaGriglia()

    End Sub

    ''' <summary>
    ''' Sends the current date to F_Calendario through g_DataSelezionata and shows it modally. An
    ''' empty result leaves the field unchanged. Errors are ignored.
    ''' </summary>
    Private Sub DataDocumentoArrivo_DoubleClick(sender As Object, e As EventArgs) Handles DataDocumentoArrivo.DoubleClick

        On Error Resume Next

        g_DataSelezionata = DataDocumentoArrivo.Text
        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then DataDocumentoArrivo.Text = g_DataSelezionata

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' The text is normalised with ConvertiInData and then checked with IsDateCris. If that check
    ''' fails, the field falls back to today's date, so it is never left holding text that
    ''' IsDateCris rejects.
    ''' </summary>
    Private Sub DataDocumentoArrivo_LostFocus(sender As Object, e As EventArgs) Handles DataDocumentoArrivo.LostFocus

        DataDocumentoArrivo.Text = ConvertiInData(DataDocumentoArrivo.Text)

        If IsDateCris(DataDocumentoArrivo.Text) = False Then
            DataDocumentoArrivo.Text = Now.Date
        End If

    End Sub

End Class
