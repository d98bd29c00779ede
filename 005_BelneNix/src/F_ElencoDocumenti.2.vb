' Drives the document list window: it sizes the window, restores the grid position and saved
' filters, fills the lookup combo boxes, refreshes the grid, and saves the filters and window size
' again on closing. Load fills the combos and runs AggiornaGriglia last, after every filter field
' has its value. Shown then applies the size stored in the shared ResizeForm.ini. Two globals,
' g_PrimaRigaVisualizzata and g_RigaSelezionataElencoDocumenti, carry the grid's scroll and
' selection between activations, and FormClosing resets them to 0. Combo lists come from the
' shared DataSetGenericoDiAppoggio tables or from TabellaDocumenti over ConnessioneDB.
Imports MySql.Data.MySqlClient

Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    Private Sub F_ElencoDocumenti_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Without the ini file the form keeps its designer size and position.
        If System.IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            ' "No" applies the stored Width and Height, "Si" maximizes, and any other value leaves
            ' the window unchanged.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centers the window with integer division: a 1080-high working area and a
                ' 600-high form give Top = 540 - 300 = 240.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If

    End Sub


    Private Sub F_ElencoDocumenti_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' Any error is ignored, for example when the saved row index is past the end of the grid.
        On Error Resume Next
        ' Zero means "nothing saved", so these values apply once and are then cleared, which stops
        ' later activations from scrolling the grid again.
        If g_PrimaRigaVisualizzata <> 0 Then
            Griglia.FirstDisplayedScrollingRowIndex = g_PrimaRigaVisualizzata
            g_PrimaRigaVisualizzata = 0
        End If

        If g_RigaSelezionataElencoDocumenti <> 0 Then
            Griglia.Focus()
            Griglia.Rows(g_RigaSelezionataElencoDocumenti).Selected = True
            ' The first cell of the reselected row is copied into Indice, keeping it in step with
            ' the selection.
            Indice.Text = Griglia.Rows(g_RigaSelezionataElencoDocumenti).Cells(0).FormattedValue
            Griglia.Focus()
        End If
        On Error GoTo 0

    End Sub

    Private Sub F_ElencoDocumenti_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Errors are ignored so that closing the preview or saving a value cannot block the form
        ' from closing.
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        ' Resets the shared positions so the next opening of the form starts at the top with no
        ' row selected.
        g_RigaSelezionataElencoDocumenti = 0
        g_PrimaRigaVisualizzata = 0

        ' Load reads back the period and customer fields saved here.
        ScriviVarString("F_ElencoDocumenti_CodiceDocumento", CodiceDocumento.Text)
        ScriviVarString("F_ElencoDocumenti_TipoDocumento", TipoDocumento.Text)
        ScriviVarString("F_ElencoDocumenti_Dal", Dal.Text)
        ScriviVarString("F_ElencoDocumenti_Al", Al.Text)
        ScriviVarString("F_ElencoDocumenti_IndiceAnagrafica", IndiceAnagrafica.Text)
        ScriviVarString("F_ElencoDocumenti_CodiceAnagrafica", CodiceAnagrafica.Text)
        ScriviVarString("F_ElencoDocumenti_RagioneSociale", RagioneSociale.Text)
        ScriviVarString("F_ElencoDocumenti_PartitaIva", PartitaIva.Text)
        '
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, WindowState)
        On Error GoTo 0

    End Sub

    Private Sub F_ElencoDocumenti_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Elenco Documenti"


        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        Dal.Text = LeggiVarString("F_ElencoDocumenti_Dal")
        Al.Text = LeggiVarString("F_ElencoDocumenti_Al")

        If LeggiVarString("LabelCampoAltro_Anagrafica") <> "" Then
            LabelAltro.Text = LeggiVarString("LabelCampoAltro_Anagrafica") & " ..."
        End If

        ' The flags stop the combo change handlers from running while fields are filled from code.
        NonFareSelectChangeCodiceDocumento = True
        CaricaDocumenti()
        NonFareSelectChangeCodiceDocumento = False
        NonFareSelectChangeRagioneSociale = True
        '
        IndiceAnagrafica.Text = LeggiVarString("F_ElencoDocumenti_IndiceAnagrafica")
        CodiceAnagrafica.Text = LeggiVarString("F_ElencoDocumenti_CodiceAnagrafica")
        RagioneSociale.Text = LeggiVarString("F_ElencoDocumenti_RagioneSociale")
        PartitaIva.Text = LeggiVarString("F_ElencoDocumenti_PartitaIva")
        NonFareSelectChangeRagioneSociale = False

        SoloFatturati.TabStop = False
        SoloNonFatturati.TabStop = False
        Tutti.TabStop = False

        CaricaAgenti()
        CaricaBanche()
        CaricaPagamenti()
        CaricaRiferimenti()
        CaricaCausale()
        CaricaAltro()
        '
        CaricaVettori()

        ' With no saved start date, the period starts on January 1 of the current year, e.g.
        ' "01/01/2024".
        If Dal.Text = "" Then Dal.Text = "01/01/" & Now.Year
        Al.Focus()
        ' The grid is loaded only after all filters and combos are ready, so the first query uses
        ' the restored values.
        AggiornaGriglia()

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click

        Me.Close()

    End Sub

#Region "Functions"

    ''' <summary>
    ''' Keeps the typed text across the reload, and adds a blank item first so that index i+1 in
    ''' both combos refers to agent row i. This keeps the code and name lists parallel.
    ''' </summary>
    Sub CaricaAgenti()

        Dim Contatore As Integer
        Dim Agente1 As String
        Dim CodiceAgente1 As String

        On Error Resume Next

        Agente1 = Agente.Text
        Agente.Text = ""
        Agente.Items.Clear()
        Agente.Text = Agente1

        CodiceAgente1 = CodiceAgente.Text
        CodiceAgente.Text = ""
        CodiceAgente.Items.Clear()
        CodiceAgente.Text = CodiceAgente1

        CodiceAgente.Items.Add("")
        Agente.Items.Add("")
        '
        For Contatore = 0 To DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows.Count - 1
            CodiceAgente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Contatore).Item("Codice"))
            Agente.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaAgenti").Rows(Contatore).Item("Agente"))
        Next

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Lists only anagrafiche flagged Vettore = 1, sorted by RagioneSociale. It adds the same blank
    ''' first item so the two combos stay aligned by index.
    ''' </summary>
    Sub CaricaVettori()

        Dim row As DataRow

        CodiceVettore.Items.Clear()
        Vettore.Items.Clear()

        CodiceVettore.Items.Add("")
        Vettore.Items.Add("")

        For Each row In DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Vettore = 1", "RagioneSociale")
            CodiceVettore.Items.Add(row.Item("Codice"))
            Vettore.Items.Add(row.Item("RagioneSociale"))
        Next

    End Sub

    ''' <summary>
    ''' Same keep-text, clear and refill pattern as CaricaAgenti, using TabellaBanche.
    ''' </summary>
    Sub CaricaBanche()

        Dim Contatore As Integer
        Dim Banca1 As String

        Banca1 = CodiceBanca.Text
        CodiceBanca.Text = ""
        CodiceBanca.Items.Clear()
        CodiceBanca.Text = Banca1

        Banca1 = Banca.Text
        Banca.Text = ""
        Banca.Items.Clear()
        Banca.Text = Banca1

        CodiceBanca.Items.Add("")
        Banca.Items.Add("")
        '
        For Contatore = 0 To DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows.Count - 1
            CodiceBanca.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Contatore).Item("Codice"))
            Banca.Items.Add(DataSetGenericoDiAppoggio.Tables("TabellaBanche").Rows(Contatore).Item("Banca"))
        Next


    End Sub

    ''' <summary>
    ''' Builds the payment list from payments already used in documents. Each distinct Pagamento
    ''' text gets one code, the smallest CodicePagamento seen with it.
    ''' </summary>
    Sub CaricaPagamenti()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim ReadDB As MySqlDataReader

        CodicePagamento.Text = ""
        CodicePagamento.Items.Clear()
        Pagamento.Text = ""
        Pagamento.Items.Clear()
        CodicePagamento.Items.Add("")
        Pagamento.Items.Add("")


        g_Comando = " select MIN(CodicePagamento) as PrimoCodice, MIN(Pagamento) as PrimoPagamento from TabellaDocumenti where Indice > 0 group by Pagamento ORDER by Pagamento "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ' The reader holds the shared connection until it is closed below. MySqlConnection allows
        ' only one open reader, so the close is needed before the next query.
        ReadDB = Comando.ExecuteReader

        If ReadDB.HasRows Then

            Do While ReadDB.Read
                ' Null or empty descriptions are skipped along with their code, so both combos
                ' keep matching indexes.
                If Not IsDBNull(ReadDB.Item("PrimoPagamento")) Then
                    If ReadDB.Item("PrimoPagamento") <> "" Then
                        Pagamento.Items.Add(ReadDB.Item("PrimoPagamento"))
                        CodicePagamento.Items.Add(ReadDB.Item("PrimoCodice"))
                    End If
                End If
            Loop

        End If

        ReadDB.Close()

    End Sub


    ''' <summary>
    ''' Grouping by the column itself makes MIN return each distinct reference value once, in sorted
    ''' order. Errors are ignored here, unlike in CaricaPagamenti.
    ''' </summary>
    Sub CaricaRiferimenti()

        Dim Comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim ReadDB As MySqlDataReader

        On Error Resume Next

        ComboRiferimentoDocumento.Text = ""
        ComboRiferimentoDocumento.Items.Clear()
        ComboRiferimentoDocumento.Items.Add("")


        g_Comando = " select MIN(ComboRiferimentoDocumento) as PrimoComboRiferimentoDocumento from TabellaDocumenti where Indice > 0 group by ComboRiferimentoDocumento ORDER by ComboRiferimentoDocumento "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB

        ReadDB = Comando.ExecuteReader

        If ReadDB.HasRows Then

            Do While ReadDB.Read
                If Not IsDBNull(ReadDB.Item("PrimoComboRiferimentoDocumento")) Then
                    If ReadDB.Item("PrimoComboRiferimentoDocumento") <> "" Then
                        ComboRiferimentoDocumento.Items.Add(ReadDB.Item("PrimoComboRiferimentoDocumento"))
                    End If
                End If

            Loop

        End If

        ReadDB.Close()

        On Error GoTo 0

    End Sub


#End Region

End Class
