' A window for creating several documents at once. Its Load handler fills combos of document
' types, payment terms and customers from MySQL and from the in-memory TabellaAnagrafiche table,
' then proposes the next number for the first document. Customers picked in the header fields are
' collected into GrigliaClienti. Paired combos (CodicePrimoDocumento/Documento,
' CodicePagamento/Pagamento, IndiceAnagrafica/RagioneSociale) are filled in step, so one index
' links a code to its description. The NonFareSelectIndexChanged… flags are raised while code sets
' combo text, so the change handlers skip their reloads.
Imports MySql.Data.MySqlClient
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    Public Const NumColArticolo As Integer = 13
    Private Sub F_CreazioneMultiplaDocumenti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Passes the form name, size and window state on when the window closes; the Shown handler
        ' reads them back from this form's section of ResizeForm.ini.
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub
    Private Sub F_CreazioneMultiplaDocumenti_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' The size is restored only if the shared ini exists. "No" applies the saved size and
        ' centres the form, "Si" maximises it, and any other value keeps the designer size.
        ' Centring uses integer division: with a working area 1920 wide and Width 1000, Left = 960
        ' - 500 = 460.
        If IO.File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") Then
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then
                ' The ini returns text, which is implicitly converted to an integer for Width and
                ' Height.
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2
            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then
                Me.WindowState = FormWindowState.Maximized
            End If
        End If
    End Sub
    Private Sub Chiudi_Click(sender As System.Object, e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub
    Private Sub F_CreazioneMultiplaDocumenti_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        If g_IconaFormImposta = True Then Me.Icon = g_IconaForm
        Me.Text = "BelneNix    -    Creazione Multipla Documenti"
        RigheCreazioneMultiplaDocumenti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        RigheCreazioneMultiplaDocumenti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        RigheCreazioneMultiplaDocumenti.DefaultCellStyle.ForeColor = Color.Black
        GrigliaArticoli.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaArticoli.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaArticoli.DefaultCellStyle.ForeColor = Color.Black
        GrigliaClienti.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        GrigliaClienti.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaClienti.DefaultCellStyle.ForeColor = Color.Black
        ' The two fields a customer lookup needs get the mandatory-field colour.
        CodiceAnagrafica.BackColor = g_ColoreCampiObbligatori
        RagioneSociale.BackColor = g_ColoreCampiObbligatori
        CaricaMagazzini()
        ' The warehouse choice can be changed only when more than one warehouse exists; otherwise
        ' the combo is disabled and its label is greyed.
        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If
        ' The flag tells the combo's change handler to skip its work while the default "Imponibile
        ' €" is put in by code.
        NonFareSelectIndexChangedComboPrezziIvaInclusa = True
        ComboPrezziIvaInclusa.Text = "Imponibile €"
        NonFareSelectIndexChangedComboPrezziIvaInclusa = False
        ' A price list that was never saved defaults to "Vendita 1", so the next line always gets
        ' a value.
        If LeggiVarString("F_CreazioneMultiplaDocumenti_ListinoInUso") = "" Then ScriviVarString("F_CreazioneMultiplaDocumenti_ListinoInUso", "Vendita 1")
        Listino.Text = LeggiVarString("F_CreazioneMultiplaDocumenti_ListinoInUso")
        QtaInserimentoArticoloInGriglia.Text = FormatNumber(LeggiVarDouble("F_Documenti_QtaInserimentoArticoloInGriglia"), g_DecimaliQta)
        ' A saved quantity of zero, or one never saved, becomes 1, shown with g_DecimaliQta
        ' decimals.
        If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) = 0 Then QtaInserimentoArticoloInGriglia.Text = FormatNumber(1, g_DecimaliQta)
        PulisciGrigliaRighe()
        RigheCreazioneMultiplaDocumenti.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DimensionaGrigliaRighe()
        DimensionaGrigliaClienti()
        CaricaComboRagioneSociale()
        CaricaDocumenti()
        CaricaPagamenti()
        ' The date is set before ProponiPrimoDocumento because that query takes its year from
        ' DataPrimoDocumento through DateValue.
        DataPrimoDocumento.Text = Now.Date
        ProponiPrimoDocumento()
        ' The flags are reset last, so changes made during setup are not counted as user edits.
        CliccatoF4 = False
        Me.KeyPreview = False
        Modificato = False
    End Sub
    ''' <summary>
    ''' Both combos start with a blank entry at index 0, and rows whose Codice is null or empty are
    ''' skipped in both lists. This keeps the index of a code equal to the index of its description.
    ''' </summary>
    Public Sub CaricaPagamenti()
        Dim Comando As New MySqlCommand
        CodicePagamento.Text = ""
        CodicePagamento.Items.Clear()
        Pagamento.Text = ""
        Pagamento.Items.Clear()
        CodicePagamento.Items.Add("")
        Pagamento.Items.Add("")
        g_Comando = " select Codice, Descrizione from TabellaPagamenti Where Attivo = 1 ORDER by Descrizione "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Dim Reader As MySqlDataReader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Do While Reader.Read
                If IsDBNull(Reader.Item("Codice")) = False Then
                    If Reader.Item("Codice") <> "" Then
                        Pagamento.Items.Add(Reader.Item("Descrizione"))
                        CodicePagamento.Items.Add(Reader.Item("Codice"))
                    End If
                End If
            Loop
        End If
        ' The reader runs on the shared ConnessioneDB. It must be closed before another command
        ' can read on that connection.
        Reader.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the document-type lists and keeps the text already typed across Items.Clear. The
    ''' query lists own documents (DocumentoDaTerzi = 0) by Ordinamento first, then third-party ones
    ''' by OrdinamentoIngresso.
    ''' </summary>
    Public Sub CaricaDocumenti()
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        ' The flag starts lowered, so only the default selection below is shielded from the change
        ' handler.
        NonFareSelectIndexChangedDocumenti = False
        Dim Appoggio As String
        Appoggio = CodicePrimoDocumento.Text
        CodicePrimoDocumento.Text = ""
        CodicePrimoDocumento.Items.Clear()
        CodicePrimoDocumento.Text = Appoggio
        Appoggio = Documento.Text
        Documento.Text = ""
        Documento.Items.Clear()
        Documento.Text = Appoggio
        g_Comando = "Select * FROM TabellaTipiDiDocumenti INNER JOIN TabellaParametriDocumenti ON TabellaParametriDocumenti.CodiceDocumentoAssociato = TabellaTipiDiDocumenti.Codice " & _
                "where Attivo = 1 ORDER BY DocumentoDaTerzi, CASE WHEN DocumentoDaTerzi = 0 THEN Ordinamento ELSE OrdinamentoIngresso END "
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Do While Reader.Read
                ' Types whose Tipologia is "Fattura Conto Terzi" are left out of both lists. The
                ' two Items.Add calls stay paired, so index i matches in both combos.
                If Reader.Item("Tipologia") <> "Fattura Conto Terzi" Then
                    CodicePrimoDocumento.Items.Add(Reader.Item("Codice"))
                    Documento.Items.Add(Reader.Item("Documento") & "  (" & Reader.Item("Codice") & ")")
                End If
                ' The first active default type is selected only while no code is present yet.
                ' With the flag raised, the change handler only syncs Documento and skips
                ' reloading series and number; Load calls ProponiPrimoDocumento itself afterwards.
                If Reader.Item("Predefinito") = 1 And Reader.Item("Attivo") = 1 And CodicePrimoDocumento.Text = "" Then
                    NonFareSelectIndexChangedDocumenti = True
                    CodicePrimoDocumento.Text = Reader.Item("Codice")
                    Documento.SelectedIndex = CodicePrimoDocumento.SelectedIndex
                    NonFareSelectIndexChangedDocumenti = False
                End If
            Loop
        End If
        Reader.Close()
    End Sub

    ''' <summary>
    ''' Puts the series of the selected type into SeriePrimoDocumento. The field stays blank when
    ''' the code is not found.
    ''' </summary>
    Public Sub CaricaSerieTrasforma()
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        SeriePrimoDocumento.Text = ""
        g_Comando = "Select Serie FROM TabellaTipiDiDocumenti WHERE codice = @Codice"
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@Codice", CodicePrimoDocumento.Text)
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            SeriePrimoDocumento.Text = Reader.Item("Serie")
        End If
        Reader.Close()
    End Sub
    ''' <summary>
    ''' Reads the type name and its numbering group. ProponiPrimoDocumento branches on that group,
    ''' so this must run first. When no row matches, both fields keep their old values.
    ''' </summary>
    Public Sub CaricaTipoDocumentoTrasforma()
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        g_Comando = "Select Documento, Gruppo FROM TabellaTipiDiDocumenti where Codice = @Codice "
        Comando.CommandText = g_Comando
        Comando.Parameters.AddWithValue("@Codice", CodicePrimoDocumento.Text)
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            TipoPrimoDocumento.Text = Reader.Item("Documento")
            GruppoNumerazionePrimoDocumento.Text = Reader.Item("Gruppo")
        End If
        Reader.Close()
    End Sub
    ''' <summary>
    ''' Both key handlers swallow every key, so the series can be changed only by
    ''' CaricaSerieTrasforma.
    ''' </summary>
    Private Sub SeriePrimoDocumento_KeyDown(sender As Object, e As KeyEventArgs) Handles SeriePrimoDocumento.KeyDown
        e.Handled = True
    End Sub
    Private Sub SeriePrimoDocumento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles SeriePrimoDocumento.KeyPress
        e.Handled = True
    End Sub

    ''' <summary>
    ''' The description combo is synced before the guard, so the two stay aligned even during
    ''' code-driven selection. Type and group are then reloaded before the series and the proposed
    ''' number.
    ''' </summary>
    Private Sub CodicePrimoDocumento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CodicePrimoDocumento.SelectedIndexChanged
        Documento.SelectedIndex = CodicePrimoDocumento.SelectedIndex
        If NonFareSelectIndexChangedDocumenti = True Then Exit Sub
        CaricaTipoDocumentoTrasforma()
        CaricaSerieTrasforma()
        ProponiPrimoDocumento()
    End Sub
    ''' <summary>
    ''' Proposes the next number as the highest NumeroDocumento in the year of DataPrimoDocumento
    ''' plus one. Without a group, only the same document code counts; with a group, every type
    ''' sharing it counts. Example: if the group holds 7 and 12 that year, the proposal is 13, and 1
    ''' if it holds none. DataPrimoDocumento must parse as a date.
    ''' </summary>
    Public Sub ProponiPrimoDocumento()
        Dim Comando As New MySqlCommand
        Dim Reader As MySqlDataReader
        If GruppoNumerazionePrimoDocumento.Text = "" Then
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti WHERE year(DataDocumento) = " & Year(DateValue(DataPrimoDocumento.Text)) & "  and CodiceDocumento = @CodiceDocumento order by NumeroDocumento desc"
            Comando.Parameters.AddWithValue("@CodiceDocumento", CodicePrimoDocumento.Text)
        Else
            g_Comando = " Select NumeroDocumento FROM TabellaDocumenti LEFT JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento " & _
                    " WHERE TabellaTipiDiDocumenti.Gruppo = @Gruppo and year(TabellaDocumenti.DataDocumento) = " & Year(DateValue(DataPrimoDocumento.Text)) & _
                    "  order by TabellaDocumenti.NumeroDocumento desc"
            Comando.Parameters.AddWithValue("@Gruppo", GruppoNumerazionePrimoDocumento.Text)
        End If
        Comando.CommandText = g_Comando
        Comando.Connection = ConnessioneDB
        Reader = Comando.ExecuteReader
        If Reader.HasRows = True Then
            Reader.Read()
            ' Only the first row is read, and the descending order makes it the highest number.
            NumeroPrimoDocumento.Text = Reader.Item("NumeroDocumento") + 1
        Else
            NumeroPrimoDocumento.Text = 1
        End If
        Reader.Close()
    End Sub
    ''' <summary>
    ''' Enter looks the customer up by code only when no index is chosen yet, then moves on to the
    ''' name field.
    ''' </summary>
    Private Sub CodiceAnagrafica_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceAnagrafica.KeyPress
        If Asc(e.KeyChar) = CInt(Keys.Enter) Then
            e.Handled = True
            If Val(IndiceAnagrafica.Text) = 0 Then CaricaDatiAnagrafica("Codice")
            RagioneSociale.Focus()
        End If
        ' Handled stays True only for Enter, which suppresses its beep; other keys reach the field
        ' normally.
        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = CInt(Keys.Enter))
    End Sub
    Private Sub RagioneSociale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RagioneSociale.KeyPress
        ' Backspace clears index, code and name together, so a new search starts from scratch.
        ' Clearing the index also re-enables CodiceAnagrafica through
        ' IndiceAnagrafica_TextChanged.
        If Asc(e.KeyChar) = CInt(Keys.Back) Then
            PulisciCampiAnagrafica()
        End If
        e.Handled = CBool(Convert.ToInt32(e.KeyChar) = CInt(Keys.Enter))
    End Sub
    ''' <summary>
    ''' The selected name's index is used to read IndiceAnagrafica.Items, relying on both combos
    ''' being filled in parallel. On Error Resume Next lets any failure in this block pass silently.
    ''' </summary>
    Private Sub RagioneSociale_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        On Error Resume Next
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
        Cursor = Cursors.WaitCursor
        CaricaDatiAnagrafica("Indice")
        Cursor = Cursors.Default
        ' Outside Mono, the style is switched to Simple and back with DoEvents in between.
        If Type.GetType("Mono.Runtime") Is Nothing Then
            RagioneSociale.DropDownStyle = ComboBoxStyle.Simple
            System.Windows.Forms.Application.DoEvents()
            RagioneSociale.DropDownStyle = ComboBoxStyle.DropDown
        End If
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Fills names and indexes in parallel from TabellaAnagrafiche, taking rows with Indice &gt; 0
    ''' sorted by RagioneSociale. Typed text is kept across Items.Clear.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        Dim Appoggio As String
        Appoggio = RagioneSociale.Text
        RagioneSociale.Text = ""
        RagioneSociale.Items.Clear()
        RagioneSociale.Text = Appoggio
        Appoggio = IndiceAnagrafica.Text
        IndiceAnagrafica.Text = ""
        IndiceAnagrafica.Items.Clear()
        IndiceAnagrafica.Text = Appoggio

        Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")
        If Righe.Count > 0 Then
            For Each Riga As DataRow In Righe
                IndiceAnagrafica.Items.Add(Riga("Indice"))
                RagioneSociale.Items.Add(Riga("RagioneSociale"))
            Next
        End If
    End Sub

    Public Sub PulisciCampiAnagrafica()
        IndiceAnagrafica.Text = ""
        CodiceAnagrafica.Text = ""
        RagioneSociale.Text = ""
    End Sub
    ''' <summary>
    ''' "Indice" searches by the numeric index, and "Codice" by the code as a quoted literal. Only
    ''' the first matching row is used. No match, or any other CaricaDa value, leaves the fields
    ''' unchanged.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        Select Case CaricaDa
            Case "Indice"
                Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                If Righe.Count > 0 Then
                    For Each Riga As DataRow In Righe
                        CodiceAnagrafica.Text = Riga("Codice")
                        RagioneSociale.Text = Riga("RagioneSociale")
                        Exit For
                    Next
                End If
            Case "Codice"
                Dim Righe() As DataRow = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceAnagrafica.Text) & "'")
                If Righe.Count > 0 Then
                    For Each Riga As DataRow In Righe
                        IndiceAnagrafica.Text = Riga("Indice")
                        CodiceAnagrafica.Text = Riga("Codice")
                        RagioneSociale.Text = Riga("RagioneSociale")
                        Exit For
                    Next
                End If
        End Select

    End Sub
    ''' <summary>
    ''' The code field is locked once a customer index is set. Val of an empty text is 0, which
    ''' unlocks it.
    ''' </summary>
    Private Sub IndiceAnagrafica_TextChanged(sender As Object, e As EventArgs) Handles IndiceAnagrafica.TextChanged
        If Val(IndiceAnagrafica.Text) <> 0 Then
            CodiceAnagrafica.Enabled = False
        Else
            CodiceAnagrafica.Enabled = True
        End If
    End Sub
    Private Sub ResetCampiAnagrafica_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampiAnagrafica.Click
        PulisciCampiAnagrafica()
        RagioneSociale.Focus()
    End Sub
    Private Sub GrigliaDocumentiDaRaggruppare_Click(sender As System.Object, e As System.EventArgs) Handles GrigliaClienti.Click
        ' CurrentCellAddress.X is the column index, and column 3 is the image column that acts as
        ' a remove button, after a confirmation.
        If GrigliaClienti.CurrentCellAddress.X = 3 Then
            If MsgBox("Attenzione, rimuovere l'anagrafica selezionata?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
                GrigliaClienti.Rows.RemoveAt(GrigliaClienti.CurrentRow.Index)
            End If
        End If
        GrigliaClienti.ClearSelection()
    End Sub
    Private Sub GrigliaClienti_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaClienti.CellMouseLeave
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub GrigliaClienti_CellMouseMove(sender As Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaClienti.CellMouseMove
        ' The hand cursor marks the remove column, the same column 3 the click handler acts on.
        If e.ColumnIndex = 3 Then
            Me.Cursor = Cursors.Hand
        Else
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds GrigliaClienti with four columns. Column 0 holds the hidden index, 1 the code, 2
    ''' the name, which fills the remaining width, and 3 the remove image. AggiungiCliente,
    ''' ClienteEsistenteInGriglia and the mouse handlers rely on these positions. The grid is hidden
    ''' while it is rebuilt.
    ''' </summary>
    Public Sub DimensionaGrigliaClienti()
        Dim DGC As DataGridViewTextBoxColumn
        Dim DGR As DataGridViewTextBoxColumn
        Dim DGI As DataGridViewImageColumn
        Dim DGT As DataGridViewTextBoxColumn
        With GrigliaClienti
            .Visible = False
            .DataSource = Nothing
            .RowCount = 1
            ' Under Mono removing columns below a current cell fails: the cell is released first.
            .CurrentCell = Nothing
            .ColumnCount = 0
            .Refresh()
            DGC = New DataGridViewTextBoxColumn()
            DGC.HeaderText = "Indice"
            DGC.DefaultCellStyle.ForeColor = Color.Gray
            DGC.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            DGC.Width = (100)
            DGR = New DataGridViewTextBoxColumn()
            DGR.HeaderText = "Codice"
            DGR.DefaultCellStyle.ForeColor = Color.Gray
            DGR.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The code column is as wide as the CodiceAnagrafica field.
            DGR.Width = (CodiceAnagrafica.Width)
            DGT = New DataGridViewTextBoxColumn()
            DGT.HeaderText = "Ragione Sociale"
            DGT.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            DGI = New DataGridViewImageColumn()
            DGI.Image = PulsantePerImmagine.Image
            DGI.DataPropertyName = ""
            DGI.HeaderText = ""
            DGI.Name = ""
            DGI.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DGI.Width = (25)
            .Columns.Insert(0, DGC)
            .Columns.Insert(1, DGR)
            .Columns.Insert(2, DGT)
            .Columns.Insert(3, DGI)
            .Columns(0).Visible = False
            .Visible = True
        End With
    End Sub
    ''' <summary>
    ''' A customer is added only if an index is set and its code is not already listed. The new last
    ''' row gets index, code and name, and the fields are then cleared for the next pick.
    ''' </summary>
    Private Sub AggiungiCliente_Click(sender As System.Object, e As System.EventArgs) Handles AggiungiCliente.Click
        If IndiceAnagrafica.Text = "" Then
            MsgBox("Attenzione, selezionare il cliente!", vbCritical)
            RagioneSociale.Focus()
            Exit Sub
        End If
        If ClienteEsistenteInGriglia(CodiceAnagrafica.Text) = True Then
            MsgBox("Attenzione, il cliente è già presente in elenco!", vbCritical)
            RagioneSociale.Focus()
            Exit Sub
        End If
        GrigliaClienti.Rows.Add()
        GrigliaClienti.Rows(GrigliaClienti.RowCount - 1).Cells(0).Value = IndiceAnagrafica.Text
        GrigliaClienti.Rows(GrigliaClienti.RowCount - 1).Cells(1).Value = CodiceAnagrafica.Text
        GrigliaClienti.Rows(GrigliaClienti.RowCount - 1).Cells(2).Value = RagioneSociale.Text
        PulisciCampiAnagrafica()
        GrigliaClienti.ClearSelection()
        RagioneSociale.Focus()
    End Sub
    ''' <summary>
    ''' Compares the shown value of column 1 with the code and stops at the first match. With no
    ''' match the function returns its default, False.
    ''' </summary>
    Public Function ClienteEsistenteInGriglia(ByVal CodiceCliente As String) As Boolean
        For i As Integer = 0 To GrigliaClienti.RowCount - 1
            If GrigliaClienti.Rows(i).Cells(1).FormattedValue = CodiceCliente Then
                ClienteEsistenteInGriglia = True
                Exit For
            End If
        Next
    End Function

End Class
