' Drives a statistics form. On load it restores saved view preferences, sets up the grids, and
' fills the filter combos from global settings, the in-memory DataSetGenericoDiAppoggio and MySQL
' queries on the shared ConnessioneDB. It then calls Aggiorna once. Later filter edits (customer
' reset, date reset, today, article fields, document type) change the inputs and call Aggiorna
' again. Each description combo and its code combo are filled in the same row order, so a shared
' SelectedIndex links a description to its code. Boolean flags are raised around the bulk fills
' and cleared afterwards.
Imports MySql.Data.MySqlClient

Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters: every combo is filled while NonEseguireAggiornaPerLoad is True, and the
    ''' single explicit Aggiorna call comes only after the flag is cleared near the end.
    ''' </summary>
    Private Sub F_StatisticheNEW_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)

        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Statistiche"

        ' Held True for the whole fill-up and set back to False just before the final Aggiorna
        ' call.
        NonEseguireAggiornaPerLoad = True

        GrigliaUscita.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaUscita.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaUscita.DefaultCellStyle.ForeColor = Color.Black
        GrigliaUscita.RowTemplate.Height = 20



        GrigliaIngresso.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaIngresso.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaIngresso.DefaultCellStyle.ForeColor = Color.Black
        GrigliaIngresso.RowTemplate.Height = 20


        ' Mid(name, 1, Len(name) - 1) drops the last character of the configured name and appends
        ' " ...". For example, "Zona:" becomes "Zona ...". Each configured name must be non-empty
        ' for the length to stay valid.
        LabelCampo1Anagrafiche.Text = Mid(g_NomeCampo1Anagrafica, 1, Len(g_NomeCampo1Anagrafica) - 1) & " ..."
        LabelCampo2Anagrafiche.Text = Mid(g_NomeCampo2Anagrafica, 1, Len(g_NomeCampo2Anagrafica) - 1) & " ..."
        LabelCampo3Anagrafiche.Text = Mid(g_NomeCampo3Anagrafica, 1, Len(g_NomeCampo3Anagrafica) - 1) & " ..."
        LabelCampo4Anagrafiche.Text = Mid(g_NomeCampo4Anagrafica, 1, Len(g_NomeCampo4Anagrafica) - 1) & " ..."
        LabelCampo5Anagrafiche.Text = Mid(g_NomeCampo5Anagrafica, 1, Len(g_NomeCampo5Anagrafica) - 1) & " ..."
        LabelCampo6Anagrafiche.Text = Mid(g_NomeCampo6Anagrafica, 1, Len(g_NomeCampo6Anagrafica) - 1) & " ..."
        LabelCampo7Anagrafiche.Text = Mid(g_NomeCampo7Anagrafica, 1, Len(g_NomeCampo7Anagrafica) - 1) & " ..."
        LabelCampo8Anagrafiche.Text = Mid(g_NomeCampo8Anagrafica, 1, Len(g_NomeCampo8Anagrafica) - 1) & " ..."
        LabelCampo9Anagrafiche.Text = Mid(g_NomeCampo9Anagrafica, 1, Len(g_NomeCampo9Anagrafica) - 1) & " ..."

        ' The From date defaults to January 1 of the current year. Day and month are both 01, so
        ' the parsed date is the same whichever day/month order the culture uses.
        Dal.Text = DateValue("01/01/" & Now.Year)
        Dim Contatore As Integer
        ' A blank entry comes first. The loop runs Contatore from -1 to 10, so with current year Y
        ' it adds Y+1 down to Y-10, twelve years in descending order.
        Anno.Items.Add("")
        For Contatore = -1 To 10
            Anno.Items.Add(Year(Now) - Contatore)
        Next Contatore


        ' Restores the last saved view mode. An empty stored value falls back to "Documenti
        ' (tutti)".
        TipoVisualizzazione.Text = LeggiVarString("F_StatisticheNEW_TipoVisualizzazione")
        If TipoVisualizzazione.Text = "" Then TipoVisualizzazione.Text = "Documenti (tutti)"


        ' Converti10 turns the stored integer into the Boolean checkbox state. If neither view was
        ' saved as checked, tabular view is forced so at least one view is always selected.
        VistaTabellare.Checked = Converti10(LeggiVarInteger("F_StatisticheNEW_VistaTabellare"))
        VistaGrafica.Checked = Converti10(LeggiVarInteger("F_StatisticheNEW_VistaGrafica"))
        If VistaTabellare.Checked = False And VistaGrafica.Checked = False Then VistaTabellare.Checked = True

        ' Same rule for the totals choice: if neither totals option was saved as checked, document
        ' total is selected.
        VisualizzaTotaleDocumento.Checked = Converti10(LeggiVarInteger("F_StatisticheNEW_VisualizzaTotaleDocumento"))
        VisualizzaTotaleDovuto.Checked = Converti10(LeggiVarInteger("F_StatisticheNEW_VisualizzaTotaleDovuto"))
        If VisualizzaTotaleDocumento.Checked = False And VisualizzaTotaleDovuto.Checked = False Then VisualizzaTotaleDocumento.Checked = True

        ' NonEseguireAggiorna is raised only around the OrdinamentoArticoli assignment and cleared
        ' right after, with a default of "Ordina per codice" when nothing was saved.
        NonEseguireAggiorna = True
        OrdinamentoArticoli.Text = LeggiVarString("F_StatisticheNEW_OrdinamentoArticoli")
        If OrdinamentoArticoli.Text = "" Then OrdinamentoArticoli.Text = "Ordina per codice"
        NonEseguireAggiorna = False

        ' The result of CreatiDocumentiConRitenuta is stored in EsistenzaDocumentiConRitenutaTMP
        ' before the first Aggiorna call.
        EsistenzaDocumentiConRitenutaTMP = CreatiDocumentiConRitenuta()

        ' Restores the selected tab by its saved name. Any other stored value leaves the
        ' designer's default tab selected.
        If LeggiVarString("F_StatisticheNEW_TabPageSelezionata") = "TabPageInUscita" Then TabControl1.SelectedTab = TabPageInUscita
        If LeggiVarString("F_StatisticheNEW_TabPageSelezionata") = "TabPageInIngresso" Then TabControl1.SelectedTab = TabPageInIngresso


        ' The agent filter is loaded and enabled only when g_EsistenzaAgenti is set. Otherwise its
        ' label is blanked and the group is disabled.
        If g_EsistenzaAgenti = True Then
            CaricaAgenti()
            Label4.Text = "Agente"
            GroupBoxAgente.Enabled = True
        Else
            Label4.Text = ""
            GroupBoxAgente.Enabled = False
        End If


        LabelCampo1.Text = g_NomeCampo1Articolo
        LabelCampo2.Text = g_NomeCampo2Articolo
        LabelCampo3.Text = g_NomeCampo3Articolo
        LabelCampo4.Text = g_NomeCampo4Articolo

        ' While the flag is True, CodiceDocumentoUscita_SelectedIndexChanged exits at once, so
        ' rebuilding the list doesn't sync combos, reload the type or call Aggiorna.
        NonFareSelectChangeCodiceDocumentoUscita = True
        CaricaDocumentiUscita()
        NonFareSelectChangeCodiceDocumentoUscita = False

        NonFareSelectChangeCodiceDocumentoIngresso = True
        CaricaDocumentiIngresso()
        NonFareSelectChangeCodiceDocumentoIngresso = False


        CaricaComboArticoli()

        CaricaCampiGenericiAnagrafiche()


        CaricaRiferimenti()

        CaricaMagazzini()
        ' The warehouse combo can be changed only with multiple warehouses. With a single
        ' warehouse, CaricaMagazzini has already fixed it to the default one.
        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If

        NonEseguireAggiornaPerLoad = False

        Aggiorna()

        ' The totals group is made visible only for the "Documenti" modes. Nothing here hides it
        ' for other modes.
        If TipoVisualizzazione.Text.Contains("Documenti") Then GroupBoxTipoTotali.Visible = True
    End Sub
    ''' <summary>
    ''' With multiple warehouses, both combos get "Tutti" first, then VMagazzini rows 1 to 20 until
    ''' the first empty code. Codes go in column 1 and descriptions in column 2, added in step so
    ''' their indexes match. Otherwise only the global warehouse is listed. Either way the global
    ''' default is selected.
    ''' </summary>
    Public Sub CaricaMagazzini()
        Dim Contatore As Integer

        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()

        If g_EsistenzaPiuMagazzini = True Then
            CodiceMagazzino.Items.Add("Tutti")
            Magazzino.Items.Add("Tutti")

            For Contatore = 1 To 20
                If VMagazzini(Contatore, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(Contatore, 1))
                    Magazzino.Items.Add(VMagazzini(Contatore, 2))
                Else
                    Exit For
                End If
            Next Contatore

        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If

        CodiceMagazzino.Text = g_CodiceMagazzino
        Magazzino.Text = g_DescrizioneMagazzino


    End Sub

    Private Sub ResetRagioneSociale_Click(sender As System.Object, e As System.EventArgs) Handles ResetRagioneSociale.Click
        ' When all four fields are already blank, it returns early to skip a useless Aggiorna.
        ' CodiceFiscale is not part of this check but is still cleared below.
        If Trim(IndiceAnagrafica.Text) = "" And Trim(CodiceAnagrafica.Text) = "" And Trim(RagioneSociale.Text) = "" And Trim(PartitaIva.Text) = "" Then
            Exit Sub
        End If

        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
        PartitaIva.Text = ""
        CodiceFiscale.Text = ""
        Aggiorna()
    End Sub

    Private Sub ResetDate_Click(sender As System.Object, e As System.EventArgs) Handles ResetDate.Click
        Dal.Text = ""
        Al.Text = ""
        Aggiorna()
    End Sub
    Private Sub CodiceAnagrafica_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        ' On Enter, the customer is looked up by code only when no index is loaded yet: Val of
        ' blank or non-numeric text is 0. Focus then moves to RagioneSociale. Setting e.Handled
        ' stops the Enter character from being processed further.
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii = 13 Then
            If Val(IndiceAnagrafica.Text) = 0 Then
                CaricaDatiAnagrafica("Codice")
            End If
            RagioneSociale.Focus()
        End If


        e.Handled = (Convert.ToInt32(e.KeyChar) = 13)
    End Sub
    ''' <summary>
    ''' Filters the in-memory TabellaAnagrafiche by the key named in CaricaDa and copies the first
    ''' matching row into the five customer fields. Exit For stops after that row. No match leaves
    ''' the fields as they were, and an unrecognised CaricaDa does nothing.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)

        Select Case CaricaDa
            Case "Indice"
                Dim RisultatoQuery As DataRow()
                ' Val turns a blank index into 0, so the filter becomes "Indice = 0".
                RisultatoQuery = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                If RisultatoQuery.Count > 0 Then
                    For Each row In RisultatoQuery
                        IndiceAnagrafica.Text = row("Indice")
                        CodiceAnagrafica.Text = row("Codice").ToString
                        RagioneSociale.Text = row("RagioneSociale").ToString
                        PartitaIva.Text = row("PartitaIva").ToString
                        CodiceFiscale.Text = row("CodiceFiscale").ToString
                        Exit For
                    Next
                End If
            Case "Codice"
                Dim RisultatoQuery As DataRow()
                ' ConvertiInStringa is applied to the typed text before it is embedded between
                ' quotes in the DataTable filter expression.
                RisultatoQuery = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                If RisultatoQuery.Count > 0 Then
                    For Each row In RisultatoQuery
                        IndiceAnagrafica.Text = row("Indice")
                        CodiceAnagrafica.Text = row("Codice").ToString
                        RagioneSociale.Text = row("RagioneSociale").ToString
                        PartitaIva.Text = row("PartitaIva").ToString
                        CodiceFiscale.Text = row("CodiceFiscale").ToString
                        Exit For
                    Next
                End If

            Case "PartitaIva"
                Dim RisultatoQuery As DataRow()
                ' Matches the VAT number stored either as typed or with an "IT" prefix, so typing
                ' 123 also finds a row holding IT123. The stored form is then written back into
                ' PartitaIva.
                RisultatoQuery = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("PartitaIva = '" & ConvertiInStringa(PartitaIva.Text) & "' or PartitaIva = 'IT" & ConvertiInStringa(PartitaIva.Text) & "'")
                If RisultatoQuery.Count > 0 Then
                    For Each row In RisultatoQuery
                        IndiceAnagrafica.Text = row("Indice")
                        CodiceAnagrafica.Text = row("Codice").ToString
                        RagioneSociale.Text = row("RagioneSociale").ToString
                        PartitaIva.Text = row("PartitaIva").ToString
                        CodiceFiscale.Text = row("CodiceFiscale").ToString
                        Exit For
                    Next
                End If

            Case "CodiceFiscale"
                Dim RisultatoQuery As DataRow()
                RisultatoQuery = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("CodiceFiscale = '" & ConvertiInStringa(CodiceFiscale.Text) & "'")
                If RisultatoQuery.Count > 0 Then
                    For Each row In RisultatoQuery
                        IndiceAnagrafica.Text = row("Indice")
                        CodiceAnagrafica.Text = row("Codice").ToString
                        RagioneSociale.Text = row("RagioneSociale").ToString
                        PartitaIva.Text = row("PartitaIva").ToString
                        CodiceFiscale.Text = row("CodiceFiscale").ToString
                        Exit For
                    Next
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Sets both ends of the range to today's date and refreshes.
    ''' </summary>
    Private Sub Oggi_Click(sender As System.Object, e As System.EventArgs) Handles Oggi.Click
        Dal.Text = Now.Date
        Al.Text = Now.Date
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Blanks the nine generic customer filter fields.
    ''' </summary>
    Public Sub PulisciCampiParametriciAnagrafiche()
        Campo1Anagrafiche.Text = ""
        Campo2Anagrafiche.Text = ""
        Campo3Anagrafiche.Text = ""
        Campo4Anagrafiche.Text = ""
        Campo5Anagrafiche.Text = ""

        Campo6Anagrafiche.Text = ""
        Campo7Anagrafiche.Text = ""
        Campo8Anagrafiche.Text = ""
        Campo9Anagrafiche.Text = ""
    End Sub

    ''' <summary>
    ''' Lists each distinct ComboRiferimentoDocumento value after a leading blank. Because of the
    ''' GROUP BY, MIN of each group is just the group's own value. Null and empty values are
    ''' skipped. With On Error Resume Next, a failing statement is skipped and execution continues
    ''' with the next one.
    ''' </summary>
    Public Sub CaricaRiferimenti()

        On Error Resume Next

        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        ComboRiferimentoDocumento.Text = ""
        ComboRiferimentoDocumento.Items.Clear()
        ComboRiferimentoDocumento.Items.Add("")

        ' Rows with Indice <= 0 are excluded from the reference list.
        g_Comando = " select MIN(ComboRiferimentoDocumento) as PrimoComboRiferimentoDocumento from TabellaDocumenti where Indice > 0 group by ComboRiferimentoDocumento ORDER by ComboRiferimentoDocumento "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Do While Lettore.Read
                If IsDBNull(Lettore("PrimoComboRiferimentoDocumento")) = False Then
                    If Lettore("PrimoComboRiferimentoDocumento") <> "" Then
                        ComboRiferimentoDocumento.Items.Add(Lettore("PrimoComboRiferimentoDocumento"))
                    End If
                End If
            Loop
        End If
        Lettore.Close()


        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Keeps the text currently typed in both agent combos across Items.Clear. It then adds a blank
    ''' followed by each TabellaAgenti row's code and name in the same order, so index i in one
    ''' combo matches index i in the other.
    ''' </summary>
    Public Sub CaricaAgenti()
        On Error Resume Next
        Dim Contatore As Integer
        Dim TestoAppoggio As String

        TestoAppoggio = CodiceAgente.Text
        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()
        CodiceAgente.Text = TestoAppoggio


        TestoAppoggio = Agente.Text
        Agente.Text = ""
        Agente.Items.Clear()
        Agente.Text = TestoAppoggio


        CodiceAgente.Items.Add("")
        Agente.Items.Add("")

        For Contatore = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Contatore).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Contatore).Item("Agente"))
        Next

        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Each of the five article combos gets a leading blank, then the descriptions whose
    ''' RiferimentoCombo names that combo. Because of the ORDER BY, each combo lists its entries by
    ''' NumeroRiga.
    ''' </summary>
    Public Sub CaricaComboArticoli()
        Dim ComandoCaricaComboArticoli As New MySqlCommand
        Dim Lettore As MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo5.Items.Clear()

        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")
        Campo5.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' or RiferimentoCombo = 'Campo5_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"
        ComandoCaricaComboArticoli.CommandText = g_Comando
        ComandoCaricaComboArticoli.Connection = ConnessioneDB

        Lettore = ComandoCaricaComboArticoli.ExecuteReader

        If Lettore.HasRows = True Then
            Do While Lettore.Read
                ' Rows with any other RiferimentoCombo can't occur because of the WHERE clause, so
                ' no Case Else is needed.
                Select Case Lettore("RiferimentoCombo")
                    Case "Campo1_Articolo"
                        Campo1.Items.Add(Lettore("Descrizione"))
                    Case "Campo2_Articolo"
                        Campo2.Items.Add(Lettore("Descrizione"))
                    Case "Campo3_Articolo"
                        Campo3.Items.Add(Lettore("Descrizione"))
                    Case "Campo4_Articolo"
                        Campo4.Items.Add(Lettore("Descrizione"))
                    Case "Campo5_Articolo"
                        Campo5.Items.Add(Lettore("Descrizione"))
                End Select
            Loop
        End If
        Lettore.Close()
    End Sub
    ''' <summary>
    ''' Any change to an article field filter refreshes the statistics.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo1.SelectedIndexChanged
        Aggiorna()
    End Sub
    Private Sub Campo2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo2.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo3.SelectedIndexChanged
        Aggiorna()
    End Sub

    Private Sub Campo4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo4.SelectedIndexChanged
        Aggiorna()
    End Sub
    Private Sub Campo5_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo5.SelectedIndexChanged
        Aggiorna()
    End Sub

    ''' <summary>
    ''' Choosing a description only mirrors its index into the code combo. The code combo's handler
    ''' then does the type lookup and the refresh.
    ''' </summary>
    Private Sub DocUscita_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DocUscita.SelectedIndexChanged
        CodiceDocumentoUscita.SelectedIndex = DocUscita.SelectedIndex
    End Sub
    Private Sub CodiceDocumentoUscita_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CodiceDocumentoUscita.SelectedIndexChanged

        ' Skipped while CaricaDocumentiUscita is rebuilding the lists during load.
        If NonFareSelectChangeCodiceDocumentoUscita = True Then Exit Sub

        ' Writing the same index back to DocUscita raises no further event, because a ComboBox
        ' signals only when the index actually changes.
        DocUscita.SelectedIndex = CodiceDocumentoUscita.SelectedIndex
        CaricaTipoDocumentoUscita()
        Aggiorna()
    End Sub
    ''' <summary>
    ''' Reads the description for the selected code with a parameterised query. When no row matches,
    ''' TipoDocumentoUscita is blanked.
    ''' </summary>
    Public Sub CaricaTipoDocumentoUscita()

        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        g_Comando = "Select Documento FROM TabellaTipiDiDocumenti where Codice = @Codice "
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@Codice", CodiceDocumentoUscita.Text)
        Comando.Connection = ConnessioneDB

        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            TipoDocumentoUscita.Text = Lettore("Documento")
        Else
            TipoDocumentoUscita.Text = ""
        End If
        Lettore.Close()

    End Sub


    ''' <summary>
    ''' Rebuilds the document code and description lists for the outgoing tab from the query chosen
    ''' by TipoVisualizzazione. Index 0 pairs the blank code with "Tutti i Documenti ...". Both
    ''' queries keep only active types with DocumentoDaTerzi = 0, ordered by Ordinamento. The second
    ''' query also requires CreaCredito or CreaDebito.
    ''' </summary>
    Public Sub CaricaDocumentiUscita()
        On Error Resume Next

        Dim ComandoCaricaDocumenti As New MySqlCommand
        Dim Lettore As MySqlDataReader
        Dim sql_solo_documenti_di_pagamento_e_documenti_che_generano_ritenuta As String
        Dim sql_tutti_i_documenti_con_corrispettivo As String
        Dim TestoAppoggioCodice As String


        ' The code text typed before the rebuild is kept across Items.Clear.
        TestoAppoggioCodice = CodiceDocumentoUscita.Text

        CodiceDocumentoUscita.Text = ""
        CodiceDocumentoUscita.Items.Clear()
        CodiceDocumentoUscita.Text = TestoAppoggioCodice

        DocUscita.Text = ""
        DocUscita.Items.Clear()

        CodiceDocumentoUscita.Items.Add("")
        DocUscita.Items.Add("Tutti i Documenti ...")

        sql_tutti_i_documenti_con_corrispettivo = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE DocumentoDaTerzi = 0 and attivo = 1 order by TabellaTipiDiDocumenti.Ordinamento "
        sql_solo_documenti_di_pagamento_e_documenti_che_generano_ritenuta = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice WHERE (TabellaParametriDocumenti.CreaCredito = 1 or TabellaParametriDocumenti.CreaDebito = 1) and DocumentoDaTerzi = 0 and attivo = 1 order by TabellaTipiDiDocumenti.Ordinamento "

        ' The Iva and Articoli modes reuse the same two queries. Only the "credito/debito"
        ' variants use the filtered query.
        Select Case TipoVisualizzazione.Text
            Case "Documenti (tutti)"
                g_Comando = sql_tutti_i_documenti_con_corrispettivo
            Case "Documenti (che creano credito/debito)"
                g_Comando = sql_solo_documenti_di_pagamento_e_documenti_che_generano_ritenuta
            Case "Iva (tutti)"
                g_Comando = sql_tutti_i_documenti_con_corrispettivo
            Case "Iva (documenti che creano credito/debito)"
                g_Comando = sql_solo_documenti_di_pagamento_e_documenti_che_generano_ritenuta
            Case "Articoli (tutti)"
                g_Comando = sql_tutti_i_documenti_con_corrispettivo
            Case "Articoli (solo movimentati)"
                g_Comando = sql_tutti_i_documenti_con_corrispettivo
        End Select
        ComandoCaricaDocumenti.CommandText = g_Comando
        ComandoCaricaDocumenti.Connection = ConnessioneDB

        Lettore = ComandoCaricaDocumenti.ExecuteReader

        If Lettore.HasRows = True Then

            Do While Lettore.Read

                CodiceDocumentoUscita.Items.Add(Lettore("Codice"))
                ' Each description reads "Documento  (Codice)" and sits at the same index as its
                ' code.
                DocUscita.Items.Add(Lettore("Documento") & "  (" & Lettore("Codice") & ")")

            Loop
        End If
        Lettore.Close()

        ' After a rebuild the selection returns to the all-documents entry.
        DocUscita.Text = "Tutti i Documenti ..."

        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' Mirrors the incoming description index into the code combo, whose handler does the rest.
    ''' </summary>
    Private Sub DocIngresso_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles DocIngresso.SelectedIndexChanged
        CodiceDocumentoIngresso.SelectedIndex = DocIngresso.SelectedIndex
    End Sub
    Private Sub CodiceDocumentoIngresso_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CodiceDocumentoIngresso.SelectedIndexChanged

        ' Skipped while CaricaDocumentiIngresso is rebuilding the lists during load.
        If NonFareSelectChangeCodiceDocumentoIngresso = True Then Exit Sub


        DocIngresso.SelectedIndex = CodiceDocumentoIngresso.SelectedIndex
        CaricaTipoDocumentoIngresso()
        Aggiorna()
    End Sub
    ''' <summary>
    ''' Looks up the incoming document type description by code. When no row matches, the field is
    ''' blanked.
    ''' </summary>
    Public Sub CaricaTipoDocumentoIngresso()

        Dim Comando As New MySqlCommand
        Dim Lettore As MySqlDataReader

        g_Comando = "Select Documento FROM TabellaTipiDiDocumenti where Codice = @Codice "
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@Codice", CodiceDocumentoIngresso.Text)
        Comando.Connection = ConnessioneDB


        Lettore = Comando.ExecuteReader
        If Lettore.HasRows = True Then
            Lettore.Read()
            TipoDocumentoIngresso.Text = Lettore("Documento")
        Else
            TipoDocumentoIngresso.Text = ""
        End If
        Lettore.Close()

    End Sub

End Class
