' Drives a stock-movements query form: it restores the saved window layout, fills the filter
' controls (year, date range, warehouse, document type, customer, article fields) and enables the
' refresh button whenever a filter changes. Warehouse, document and customer pickers each use two
' combo boxes filled in step, so an index chosen in one is looked up in the other. Load must run
' the Carica* fillers before the user edits, and the shared globals (g_CodiceMagazzino,
' VMagazzini, DataSetGenericoDiAppoggio, g_DataSelezionata) must already hold data. Closing saves
' the lot-data checkbox and the form size.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class F_MovimentiMagazzino
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads this form's section of ResizeForm.ini in the shared folder: "No" applies the stored
    ''' width and height, "Si" maximises, and any other value or a missing file keeps the designer
    ''' size.
    ''' </summary>
    Private Sub F_MovimentiMagazzino_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim DimensioniForm As String

        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then
            DimensioniForm = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False)
            If DimensioniForm = "No" Then
                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)
                ' Centres on the working area with integer division, e.g. area height 1000 and
                ' form height 600 give Top = 500 - 300 = 200.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - (Me.Height \ 2)
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - (Me.Width \ 2)
            Else
                If DimensioniForm = "Si" Then
                    Me.WindowState = FormWindowState.Maximized
                End If
            End If
        End If

    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

    Private Sub F_MovimentiMagazzino_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any error from closing the print-preview form is ignored so that the settings below are
        ' still saved.
        On Error Resume Next
        F_AnteprimaDiStampa.Close()
        On Error GoTo 0
        ' Boolean.GetHashCode gives 1 for checked and 0 for unchecked, so the checkbox is stored
        ' as an integer under the same key that Load reads back.
        ScriviVarInteger("F_MovimentiMagazzino_VisualizzaDatiLotto", VisualizzaDatiLotto.Checked.GetHashCode)
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)
    End Sub
    Private Sub F_MovimentiMagazzino_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GriglieModificateSoloDaCodice(Me)
        Dim i As Integer

        If g_IconaFormImposta = True Then
            Me.Icon = g_IconaForm
        End If
        Me.Text = "BelneNix    -    Movimenti Magazzino"

        Griglia.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        Griglia.DefaultCellStyle.ForeColor = Color.Black

        ' Restores the checkbox from the integer saved on close; the value passes through
        ' Converti10 before being assigned.
        VisualizzaDatiLotto.Checked = Converti10(LeggiVarInteger("F_MovimentiMagazzino_VisualizzaDatiLotto"))

        ' Fills the year list from the current year down to ten years before it, 11 entries,
        ' newest first.
        i = 0
        Do
            Anno.Items.Add(Microsoft.VisualBasic.Year(Now) - i)
            i = i + 1
        Loop Until i > 10
        Anno.Text = Now.Date.Year


        ' The default range covers the whole selected year in day/month/year text form.
        Dal.Text = "01/01/" & Anno.Text
        Al.Text = "31/12/" & Anno.Text

        CaricaMagazzini()

        ' With a single warehouse the warehouse picker is locked and greyed, because
        ' CaricaMagazzini then lists only the default one.
        If g_EsistenzaPiuMagazzini = True Then
            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino
        Else
            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver
        End If
        CodiceMagazzino.Text = g_CodiceMagazzino


        ' Each label drops the last character of the configured field name and adds " ..." in its
        ' place.
        LabelCampo1.Text = Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1) & " ..."
        LabelCampo2.Text = Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1) & " ..."
        LabelCampo3.Text = Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1) & " ..."
        LabelCampo4.Text = Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1) & " ..."

        Campo5.BackColor = g_ColoreAgente

        If g_EsistenzaAgenti = False Then
            LabelCampo5.Enabled = False
            Campo5.Enabled = False
        End If

        ' The combo fillers must run here so the pickers have items before the user can pick or
        ' type.
        CaricaDocumenti()

        CaricaComboRagioneSociale()

        CaricaComboArticoli()
    End Sub

    ''' <summary>
    ''' Fills the parallel lists CodiceDocumento (codes) and Doc (display text), keeping them
    ''' index-aligned: a blank first row, the document types from the database, then fixed internal
    ''' movement kinds, with dash rows whose code is empty as separators.
    ''' </summary>
    Public Sub CaricaDocumenti()
        Dim appoggio As String
        Dim TabellaDocumenti As New MySqlCommand
        Dim LetturaTabellaDocumenti As MySqlDataReader

        ' Errors in this routine are not raised to the caller.
        On Error Resume Next
        ' Clearing the items would wipe the typed code, so it is saved and put back.
        appoggio = CodiceDocumento.Text
        CodiceDocumento.Text = ""
        CodiceDocumento.Items.Clear()
        CodiceDocumento.Text = appoggio

        Doc.Text = ""
        Doc.Items.Clear()

        CodiceDocumento.Items.Add("")
        Doc.Items.Add("")

        ' Grouping by code with MIN on each column yields one row per document code even if the
        ' join matches several rows, ordered by the type's Ordinamento value.
        g_Comando = "Select MIN(CodiceDocumento) as CodiceDocumento, MIN(TipoDocumento) as TipoDocumento, MIN(Ordinamento) as Ordinamento FROM TabellaDocumenti INNER JOIN TabellaTipiDiDocumenti ON TabellaTipiDiDocumenti.Codice = TabellaDocumenti.CodiceDocumento GROUP BY CodiceDocumento ORDER BY MIN(Ordinamento)"

        TabellaDocumenti.CommandText = g_Comando
        TabellaDocumenti.Connection = ConnessioneDB
        LetturaTabellaDocumenti = TabellaDocumenti.ExecuteReader

        If LetturaTabellaDocumenti.HasRows Then
            Do While LetturaTabellaDocumenti.Read()
                CodiceDocumento.Items.Add(LetturaTabellaDocumenti("CodiceDocumento"))
                Doc.Items.Add(LetturaTabellaDocumenti("TipoDocumento") & "  (" & LetturaTabellaDocumenti("CodiceDocumento") & ")")
            Loop
        End If
        LetturaTabellaDocumenti.Close()

        ' The entries below have no table row; their codes are added by hand in the same order in
        ' both lists.
        CodiceDocumento.Items.Add("")
        Doc.Items.Add("-----------------")
        CodiceDocumento.Items.Add("SP")
        Doc.Items.Add("Scheda Produzione  (SP)")
        CodiceDocumento.Items.Add("SPA")
        Doc.Items.Add("Spostamento  (SPA)")
        CodiceDocumento.Items.Add("INV")
        Doc.Items.Add("Inventario  (INV)")
        CodiceDocumento.Items.Add("INT")
        Doc.Items.Add("Interventi  (INT)")
        CodiceDocumento.Items.Add("RIP")
        Doc.Items.Add("Riparazioni  (RIP)")

        CodiceDocumento.Items.Add("")
        Doc.Items.Add("-----------------")
        CodiceDocumento.Items.Add("Manuale")
        Doc.Items.Add("Modifica Manuale Giacenza")

        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Looks up the description of the code currently in CodiceDocumento through a bound parameter;
    ''' an unknown or empty code leaves TipoDocumento empty.
    ''' </summary>
    Public Sub CaricaTipoDocumento()
        Dim TabellaDocumenti As New MySqlCommand
        Dim LetturaTabellaDocumenti As MySqlDataReader
        g_Comando = "Select Documento FROM TabellaTipiDiDocumenti where Codice = @Codice "
        TabellaDocumenti.CommandText = g_Comando
        TabellaDocumenti.Parameters.AddWithValue("@Codice", CodiceDocumento.Text)
        TabellaDocumenti.Connection = ConnessioneDB
        LetturaTabellaDocumenti = TabellaDocumenti.ExecuteReader
        If LetturaTabellaDocumenti.HasRows Then
            LetturaTabellaDocumenti.Read()
            TipoDocumento.Text = LetturaTabellaDocumenti("Documento")
        Else
            TipoDocumento.Text = ""
        End If
        LetturaTabellaDocumenti.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the parallel warehouse lists: code in CodiceMagazzino, description in Magazzino at
    ''' the same index.
    ''' </summary>
    Public Sub CaricaMagazzini()
        On Error Resume Next
        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()

        ' With several warehouses "Tutti" comes first, then rows of VMagazzini from 1 up to 20,
        ' stopping at the first empty code; column 1 is the code and column 2 the description.
        If g_EsistenzaPiuMagazzini = True Then
            CodiceMagazzino.Items.Add("Tutti")
            Magazzino.Items.Add("Tutti")
            Dim i As Integer
            i = 1
            Do
                If VMagazzini(i, 1) <> "" Then
                    CodiceMagazzino.Items.Add(VMagazzini(i, 1))
                    Magazzino.Items.Add(VMagazzini(i, 2))
                Else
                    Exit Do
                End If
                i = i + 1
            Loop Until i > 20
        Else
            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)
        End If
        ' Both boxes end on the default warehouse whatever was shown before.
        CodiceMagazzino.Text = g_CodiceMagazzino
        Magazzino.Text = g_DescrizioneMagazzino
        On Error GoTo 0
    End Sub


    Private Sub Aggiorna_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aggiorna.Click
        AggiornaGriglia()
    End Sub

    ''' <summary>
    ''' Each article field combo starts with a blank entry so the filter can be cleared.
    ''' </summary>
    Public Sub CaricaComboArticoli()
        Dim tabella As New MySqlCommand
        Dim LetturaTabella As MySqlDataReader

        Campo1.Items.Clear()

        Campo2.Items.Clear()

        Campo3.Items.Clear()

        Campo4.Items.Clear()


        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")

        ' One query fetches the items of all four combos; ordering by RiferimentoCombo and then
        ' NumeroRiga keeps each combo's rows in their stored order.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"
        tabella.CommandText = g_Comando
        tabella.Connection = ConnessioneDB
        LetturaTabella = tabella.ExecuteReader
        If LetturaTabella.HasRows Then
            Do While LetturaTabella.Read()

                ' Sends each row to the combo its RiferimentoCombo names; rows with any other
                ' value are skipped.
                Select Case LetturaTabella("RiferimentoCombo")
                    Case "Campo1_Articolo"
                        Campo1.Items.Add(LetturaTabella("Descrizione"))
                    Case "Campo2_Articolo"
                        Campo2.Items.Add(LetturaTabella("Descrizione"))
                    Case "Campo3_Articolo"
                        Campo3.Items.Add(LetturaTabella("Descrizione"))
                    Case "Campo4_Articolo"
                        Campo4.Items.Add(LetturaTabella("Descrizione"))
                End Select
            Loop

        End If

        LetturaTabella.Close()
    End Sub


    ''' <summary>
    ''' Changing any filter only enables the refresh button; the grid is reloaded only when Aggiorna
    ''' is clicked.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo1.SelectedIndexChanged
        Aggiorna.Enabled = True
    End Sub

    Private Sub Campo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.SelectedIndexChanged
        Aggiorna.Enabled = True
    End Sub

    Private Sub Campo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo3.SelectedIndexChanged
        Aggiorna.Enabled = True
    End Sub

    Private Sub Campo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.SelectedIndexChanged
        Aggiorna.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills the customer names in RagioneSociale and their Indice values in the parallel list
    ''' IndiceAnagrafica, both sorted by name, from the cached TabellaAnagrafiche table rather than
    ''' from the database.
    ''' </summary>
    Public Sub CaricaComboRagioneSociale()
        Dim StartPos As Long
        Dim VSelLength As Long

        ' Clearing the items can reset the caret and selection of the typed text, so both are
        ' saved first and put back after.
        StartPos = RagioneSociale.SelectionStart
        VSelLength = RagioneSociale.SelectionLength

        IndiceAnagrafica.Items.Clear()
        RagioneSociale.Items.Clear()

        RagioneSociale.SelectionStart = StartPos
        RagioneSociale.SelectionLength = VSelLength

        Dim dr() As DataRow
        ' Only rows with Indice above zero are listed.
        dr = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice > 0", "RagioneSociale")

        If dr.Count > 0 Then
            Dim i As DataRow
            For Each i In dr
                IndiceAnagrafica.Items.Add(i("Indice"))
                RagioneSociale.Items.Add(i("RagioneSociale").ToString)
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Fills index, code and name from the cached table, searching by Indice or by Codice as
    ''' CaricaDa says; any other value does nothing.
    ''' </summary>
    Public Sub CaricaDatiAnagrafica(ByVal CaricaDa As String)
        Dim dr() As DataRow
        Dim i As DataRow

        Select Case CaricaDa
            Case "Indice"
                ' Val turns the index text into a number, e.g. "12" gives 12 and non-numeric text
                ' gives 0.
                dr = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Indice = " & Val(IndiceAnagrafica.Text) & "")
                If dr.Count > 0 Then
                    ' Only the first matching row is used; Exit For stops after it.
                    For Each i In dr
                        IndiceAnagrafica.Text = i("Indice")
                        CodiceRagioneSociale.Text = i("Codice").ToString
                        RagioneSociale.Text = i("RagioneSociale").ToString
                        Exit For
                    Next i
                End If
            Case "Codice"
                dr = DataSetGenericoDiAppoggio.Tables("TabellaAnagrafiche").Select("Codice = '" & ConvertiInStringa(CodiceRagioneSociale.Text) & "'")
                If dr.Count > 0 Then
                    For Each i In dr
                        IndiceAnagrafica.Text = i("Indice")
                        CodiceRagioneSociale.Text = i("Codice").ToString
                        RagioneSociale.Text = i("RagioneSociale").ToString
                        Exit For
                    Next i
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reads the index at the same position in the parallel list, then fills the code from it;
    ''' errors such as no selected item are ignored.
    ''' </summary>
    Private Sub RagioneSociale_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.SelectedIndexChanged
        On Error Resume Next
        IndiceAnagrafica.Text = IndiceAnagrafica.Items(RagioneSociale.SelectedIndex)
        CaricaDatiAnagrafica("Indice")
        Aggiorna.Enabled = True
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Any key but Enter means the name is being typed by hand, so the index and code are cleared
    ''' and no longer point to a record.
    ''' </summary>
    Private Sub RagioneSociale_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles RagioneSociale.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        If KeyAscii <> 13 Then
            IndiceAnagrafica.Text = ""
            CodiceRagioneSociale.Text = ""
            Aggiorna.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' g_DataSelezionata carries the current date into the calendar dialog and the chosen date back
    ''' out; an empty result leaves the field unchanged.
    ''' </summary>
    Private Sub Dal_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dal.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Dal.Text

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            Dal.Text = g_DataSelezionata
        End If

        Aggiorna.Enabled = True

        On Error GoTo 0
    End Sub

    Private Sub Dal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Dal.KeyUp
        ' Enables refresh only when the text passes IsDateCris or is empty, so a half-typed date
        ' does not enable it.
        If IsDateCris(Dal.Text) Or Dal.Text = "" Then Aggiorna.Enabled = True
    End Sub

    Private Sub Al_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Al.DoubleClick
        On Error Resume Next
        g_DataSelezionata = Al.Text

        F_Calendario.ShowDialog()

        If g_DataSelezionata <> "" Then
            Al.Text = g_DataSelezionata
        End If

        Aggiorna.Enabled = True


        On Error GoTo 0
    End Sub

    Private Sub Al_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Al.KeyUp
        If IsDateCris(Al.Text) Or Al.Text = "" Then Aggiorna.Enabled = True
    End Sub

    ''' <summary>
    ''' Keeps the two warehouse boxes in step by using the same index in the other list; each
    ''' handler sets the other box, so a change can fire the partner handler once more with the same
    ''' value.
    ''' </summary>
    Private Sub Magazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Magazzino.SelectedIndexChanged
        CodiceMagazzino.Text = CodiceMagazzino.Items(Magazzino.SelectedIndex)
        Aggiorna.Enabled = True
    End Sub

    Private Sub CodiceMagazzino_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceMagazzino.SelectedIndexChanged
        Magazzino.Text = Magazzino.Items(CodiceMagazzino.SelectedIndex)
        Aggiorna.Enabled = True
    End Sub

    ''' <summary>
    ''' LabelCodice sits over the empty code box as a hint; clicking it hides it and moves focus to
    ''' the box.
    ''' </summary>
    Private Sub LabelCodice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodice.Click
        LabelCodice.Visible = False
        CodiceArticolo.Focus()
    End Sub

    Private Sub CodiceArticolo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceArticolo.GotFocus
        LabelCodice.Visible = False
        If CodiceArticolo.Text <> "" Then CodiceArticolo.SelectAll()
    End Sub

    Private Sub CodiceArticolo_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceArticolo.LostFocus
        ' The hint comes back only when the box is left empty.
        If CodiceArticolo.Text = "" Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
    End Sub

    Private Sub CodiceArticolo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceArticolo.TextChanged
        ' Checking Focused lets the hint reappear when the text is cleared while the box has no
        ' focus, but not while the user is typing.
        If CodiceArticolo.Text = "" And CodiceArticolo.Focused = False Then
            LabelCodice.Visible = True
        Else
            LabelCodice.Visible = False
        End If
        Aggiorna.Enabled = True
    End Sub

    Private Sub CodiceRagioneSociale_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceRagioneSociale.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)

        ' On Enter the customer is looked up by code only if no index is already set, then focus
        ' moves to the name box.
        If KeyAscii = 13 Then
            If Val(IndiceAnagrafica.Text) = 0 Then
                CaricaDatiAnagrafica("Codice")
            End If
            RagioneSociale.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Same hint-label behaviour as for the article code, applied to the customer code box.
    ''' </summary>
    Private Sub LabelCodiceRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCodiceRagioneSociale.Click
        LabelCodiceRagioneSociale.Visible = False
        CodiceRagioneSociale.Focus()
    End Sub

    Private Sub CodiceRagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceRagioneSociale.GotFocus
        LabelCodiceRagioneSociale.Visible = False
        If CodiceRagioneSociale.Text <> "" Then CodiceRagioneSociale.SelectAll()
    End Sub

    Private Sub CodiceRagioneSociale_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CodiceRagioneSociale.LostFocus
        If CodiceRagioneSociale.Text = "" Then
            LabelCodiceRagioneSociale.Visible = True
        Else
            LabelCodiceRagioneSociale.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The customer code box only toggles its hint here; unlike the article code it does not enable
    ''' refresh.
    ''' </summary>
    Private Sub CodiceRagioneSociale_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodiceRagioneSociale.TextChanged
        If CodiceRagioneSociale.Text = "" And CodiceRagioneSociale.Focused = False Then
            LabelCodiceRagioneSociale.Visible = True
        Else
            LabelCodiceRagioneSociale.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Same hint-label behaviour for the customer name box.
    ''' </summary>
    Private Sub LabelRagioneSociale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelRagioneSociale.Click
        LabelRagioneSociale.Visible = False
        RagioneSociale.Focus()
    End Sub

    Private Sub RagioneSociale_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RagioneSociale.GotFocus
        LabelRagioneSociale.Visible = False

        If RagioneSociale.Text <> "" Then RagioneSociale.SelectAll()
    End Sub

    Private Sub RagioneSociale_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RagioneSociale.LostFocus

        ' The hint returns only if the name box is left empty.
        If RagioneSociale.Text = "" Then
            LabelRagioneSociale.Visible = True
        Else
            LabelRagioneSociale.Visible = False
        End If

    End Sub
End Class
