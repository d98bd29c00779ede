' Runs the label-printing form around a grid of articles: its layout is restored on show and saved
' on close, the listino choice is kept between sessions, and the warehouse, article-field and
' configuration combos are filled on load. Load calls CaricaMagazzini, CaricaComboArticoli,
' CaricaComboConfigurazione and DimensionaGriglia in that order, and holds the
' NonEseguireAggiornaAnteprima and NonFareSelectedIndexChangedMagazzini flags True while the
' combos are filled. DimensionaGriglia fixes a ten-column layout. PulisciRiga and
' TrovatoArticoloGiaInDocumento depend on that order, with the article code in column 2. The combo
' fill shares the ConnessioneDB connection and writes its query into the shared g_Comando.
Imports MySql.Data.MySqlClient

Imports System.IO

Partial Public Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    Private Sub F_StampaEtichette_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        'Salva nel file ResizeForm.ini la dimensione e lo stato dell'ultimo ridimensionamento effettuato
        SalvaDimensioniDelForm(Me.Name, Me.Width, Me.Height, Me.WindowState)

        ' Stores the listino text under the key F_StampaEtichette_Listino. Load reads the same key
        ' back and puts "Vendita 1" in its place when the stored value is empty.
        ScriviVarString("F_StampaEtichette_Listino", Listino.Text)

    End Sub

    Private Sub F_StampaEtichette_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown

        If File.Exists(g_CartellaCondivisa & "\ResizeForm.ini") = True Then

            ' The form is resized only when ResizeForm.ini exists and its Full value for this form
            ' is exactly "No" or "Si". Any other value, or no file, leaves the designer size and
            ' position as they are.
            If LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "No" Then

                Me.Width = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Width", "", False)
                Me.Height = LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Height", "", False)

                ' Centres the form in the screen working area using integer division. For example,
                ' a working area 1040 high and a form 600 high give a Top of 520 - 300 = 220.
                Me.Top = My.Computer.Screen.WorkingArea.Height \ 2 - Me.Height \ 2
                Me.Left = My.Computer.Screen.WorkingArea.Width \ 2 - Me.Width \ 2

            ElseIf LeggiSuIni(g_CartellaCondivisa & "\ResizeForm.ini", Me.Name, "Full", "", False) = "Si" Then

                ' rendi il form full screen
                Me.WindowState = FormWindowState.Maximized

            End If

        End If

    End Sub

    ''' <summary>
    ''' Marks CellaModificata for any typed key while a grid cell is current, except the two keys
    ''' tested first, which return without marking. Load sets KeyPreview to False, so this handler
    ''' only sees keys that reach the form itself.
    ''' </summary>
    Private Sub F_StampaEtichette_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        Dim ColonnaDellaCella As Integer

        If GrigliaStampaEtichette.CurrentCell Is Nothing Then

            Exit Sub

        Else

            If e.KeyChar = ChrW(Keys.Back) Or e.KeyChar = ChrW(Keys.Cancel) Then

                Exit Sub

            End If

            ColonnaDellaCella = GrigliaStampaEtichette.CurrentCell.ColumnIndex

            Select Case ColonnaDellaCella

                Case 0

                    ' Column 0 is the hidden Indice column, and Enter is swallowed there.
                    If e.KeyChar = ChrW(Keys.Return) Then e.Handled = True

            End Select

            CellaModificata = True

        End If

    End Sub

    ' As in F_EsportazioneInvioXML: the window is fixed at its size, Windows scales MinimumSize/MaximumSize
    ' with the form's font scaling (AutoScaleMode), Mono does not and cut off the edge of the window.
    Protected Overrides Sub ScaleControl(ByVal factor As SizeF, ByVal specified As BoundsSpecified)
        MyBase.ScaleControl(factor, specified)
        ' Runs after the base scaling so that the already scaled Size becomes both limits, which
        ' locks the window at its scaled size.
        MinimumSize = Size : MaximumSize = Size
    End Sub

    Private Sub F_StampaEtichette_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        If g_IconaFormImposta = True Then

            Me.Icon = g_IconaForm

        End If

        Me.Text = "BelneNix    -    Stampa Etichette"
        Dim Tip = New ToolTip()

        Tip.SetToolTip(Me.Listino, "Listino da utilizzare nell'inserimento articolo")

        Tip.SetToolTip(Me.SalvaConfigurazione, "Salva la configurazione corrente")

        Tip.SetToolTip(Me.NuovaConfigurazione, "Azzera campo nome configurazione")

        Tip.SetToolTip(Me.CancellaConfigurazione, "Cancella la configurazione corrente")


        Tip.SetToolTip(Me.GBarcodeNumerico, "Grassetto")
        Tip.SetToolTip(Me.GCodiceArticolo, "Grassetto")
        Tip.SetToolTip(Me.GDescrizioneArticolo, "Grassetto")
        Tip.SetToolTip(Me.GDescrizioneLibera, "Grassetto")
        Tip.SetToolTip(Me.GPrezzo, "Grassetto")

        Tip.SetToolTip(Me.CreaBarcodeATuttiGliArticoli, "Crea barcode in formato EAN13 a tutti gli articoli presenti nell'elenco che non hanno il campo Barcode valorizzato")

        ' Imposta il font e il colore della griglia documento
        GrigliaStampaEtichette.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        GrigliaStampaEtichette.DefaultCellStyle.ForeColor = Color.Black

        ' The flag stays True through the warehouse and article combo fills, is set True again
        ' around the configuration combo, and is cleared twice before the timer starts.
        NonEseguireAggiornaAnteprima = True

        ' Held True only while CaricaMagazzini rebuilds the warehouse combos.
        NonFareSelectedIndexChangedMagazzini = True

        ' Carica il contenuto della combo del magazzino
        Call CaricaMagazzini()

        If g_EsistenzaPiuMagazzini = True Then

            Magazzino.Enabled = True
            LabelMagazzino.BackColor = g_ColoreLabelMagazzino

        Else

            Magazzino.Enabled = False
            LabelMagazzino.BackColor = Color.Silver

        End If

        NonFareSelectedIndexChangedMagazzini = False

        ' Nasconde tutti i pulsanti non necessari per la stampa delle etichette
        On Error Resume Next

        ' Hides every viewer toolbar item from index 0 to 23 except indices 16, 17 and 18. On
        ' Error Resume Next skips any index the toolbar does not have.
        For I = 0 To 23

            If I <> 18 And I <> 17 And I <> 16 Then Me.Viewer1.Toolbar.Tools.Item(I).Visible = False

        Next

        On Error GoTo 0

        CercaIniziali.TabStop = False
        CercaInQualunqueParte.TabStop = False

        LabelCampo1.Text = g_NomeCampo1Articolo
        LabelCampo2.Text = g_NomeCampo2Articolo
        LabelCampo3.Text = g_NomeCampo3Articolo
        LabelCampo4.Text = g_NomeCampo4Articolo

        Listino.Text = LeggiVarString("F_StampaEtichette_Listino")

        ' The stored listino is empty on first use, so a default is put in its place.
        If Listino.Text = "" Then

            Listino.Text = "Vendita 1"

        End If

        ' Carica il contenuto delle combo degli articoli
        Call CaricaComboArticoli()

        NonEseguireAggiornaAnteprima = True

        ' Carica la combo Configurazioni
        CaricaComboConfigurazione()

        NonEseguireAggiornaAnteprima = False

        ' Dimensione l'intestazione della griglia documento
        DimensionaGriglia()

        ' Valorizza le LabelArticoliSelezionati
        ValorizzaLabelArticoliSelezionati()

        ' The flag is cleared again here after DimensionaGriglia and
        ' ValorizzaLabelArticoliSelezionati have run. The timer starts only after everything is
        ' loaded.
        KeyPreview = False
        NonEseguireAggiornaAnteprima = False

        TimerFocusGriglia.Start()

    End Sub

    Public Sub CaricaMagazzini()

        ' Any failing statement, for example a VMagazzini index out of range, is skipped and the
        ' method goes on.
        On Error Resume Next

        CodiceMagazzino.Text = ""
        CodiceMagazzino.Items.Clear()
        Magazzino.Text = ""
        Magazzino.Items.Clear()

        ' CodiceMagazzino and Magazzino are filled in parallel, so a code and its description
        ' share the same item index. With several warehouses, "Tutti" takes index 0 in both.
        If g_EsistenzaPiuMagazzini = True Then

            CodiceMagazzino.Items.Add("Tutti")
            Magazzino.Items.Add("Tutti")

            For I = 1 To 20

                ' Reads VMagazzini rows 1 to 20, with the code in column 1 and the description in
                ' column 2. It stops at the first row with an empty code, so at most 20 warehouses
                ' are listed.
                If DichiarazioniGenerali.VMagazzini(I, 1) <> "" Then

                    CodiceMagazzino.Items.Add(DichiarazioniGenerali.VMagazzini(I, 1))
                    Magazzino.Items.Add(DichiarazioniGenerali.VMagazzini(I, 2))

                Else

                    Exit For

                End If

            Next

        Else

            CodiceMagazzino.Items.Add(g_CodiceMagazzino)
            Magazzino.Items.Add(g_DescrizioneMagazzino)

        End If

        ' Both combos end up showing the current warehouse, whichever branch filled the lists.
        CodiceMagazzino.Text = g_CodiceMagazzino
        Magazzino.Text = g_DescrizioneMagazzino

        On Error GoTo 0

    End Sub

    Public Sub CaricaComboArticoli()

        Dim ComandoRicerca As New MySqlCommand
        Dim RisultatoRicerca As MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()
        Campo5.Items.Clear()

        ' Each of the five combos starts with a blank item, so no value can be chosen.
        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")
        Campo5.Items.Add("")

        ' Ordering by RiferimentoCombo and then NumeroRiga adds each combo's descriptions in their
        ' stored row order. Rows for any other RiferimentoCombo are not selected, and the Select
        ' Case ignores them.
        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' or RiferimentoCombo = 'Campo5_Articolo' ORDER BY RiferimentoCombo, NumeroRiga"

        ComandoRicerca.CommandText = g_Comando

        ComandoRicerca.Connection = ConnessioneDB

        RisultatoRicerca = ComandoRicerca.ExecuteReader


        If RisultatoRicerca.HasRows = True Then

            Do Until RisultatoRicerca.Read = False

                Select Case RisultatoRicerca.Item("RiferimentoCombo")

                    Case "Campo1_Articolo"

                        Campo1.Items.Add(RisultatoRicerca.Item("Descrizione"))

                    Case "Campo2_Articolo"

                        Campo2.Items.Add(RisultatoRicerca.Item("Descrizione"))

                    Case "Campo3_Articolo"

                        Campo3.Items.Add(RisultatoRicerca.Item("Descrizione"))

                    Case "Campo4_Articolo"

                        Campo4.Items.Add(RisultatoRicerca.Item("Descrizione"))

                    Case "Campo5_Articolo"

                        Campo5.Items.Add(RisultatoRicerca.Item("Descrizione"))

                End Select

            Loop

        End If

        ' The reader is closed before returning because a MySqlConnection allows only one open
        ' reader at a time, and other queries on ConnessioneDB would fail while it stays open.
        RisultatoRicerca.Close()

    End Sub

    Public Sub DimensionaGriglia()

        ' The grid stays hidden while its columns are rebuilt and is shown again at the end.
        GrigliaStampaEtichette.Visible = False

        GrigliaStampaEtichette.DataSource = Nothing
        GrigliaStampaEtichette.RowCount = 1

        ' The current cell is cleared before the columns are removed.
        GrigliaStampaEtichette.CurrentCell = Nothing
        GrigliaStampaEtichette.ColumnCount = 0

        GrigliaStampaEtichette.Refresh()

        Dim sColNumeroEtichette As DataGridViewTextBoxColumn
        Dim sColIndice As DataGridViewTextBoxColumn
        Dim sColCodice As DataGridViewTextBoxColumn
        Dim sColCodiceBarre As DataGridViewTextBoxColumn
        Dim sColDescrizione As DataGridViewTextBoxColumn
        Dim sColTestoLibero As DataGridViewTextBoxColumn
        Dim sColPrezzo As DataGridViewTextBoxColumn
        Dim ColonnaDiTestoBarcodeEAN13 As DataGridViewTextBoxColumn

        Dim ColonnaPulsantePerImmagine As DataGridViewImageColumn

        Dim ColonnaPulsantePulisciRiga As DataGridViewButtonColumn
        Dim ColonnaPulsanteCreaEAN13 As DataGridViewButtonColumn

        sColIndice = New DataGridViewTextBoxColumn()

        sColIndice.HeaderText = "Indice"
        sColIndice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        sColIndice.Width = 50

        sColCodiceBarre = New DataGridViewTextBoxColumn()

        sColCodiceBarre.HeaderText = "CodiceNascosto"
        sColCodiceBarre.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        sColCodiceBarre.Width = 50

        sColCodice = New DataGridViewTextBoxColumn()

        sColCodice.HeaderText = "Codice"
        sColCodice.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        sColCodice.Width = 115

        sColDescrizione = New DataGridViewTextBoxColumn()

        sColDescrizione.HeaderText = "Descrizione"
        sColDescrizione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        sColDescrizione.Width = 261

        sColTestoLibero = New DataGridViewTextBoxColumn()

        sColTestoLibero.HeaderText = "Testo libero"
        sColTestoLibero.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        sColTestoLibero.Width = 261

        sColPrezzo = New DataGridViewTextBoxColumn()

        sColPrezzo.HeaderText = "Prezzo"
        sColPrezzo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        sColPrezzo.Width = 95

        sColNumeroEtichette = New DataGridViewTextBoxColumn()

        sColNumeroEtichette.HeaderText = "N°"
        sColNumeroEtichette.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        sColNumeroEtichette.DefaultCellStyle.BackColor = Color.WhiteSmoke
        sColNumeroEtichette.DefaultCellStyle.ForeColor = Color.FromArgb(192, 64, 0)
        sColNumeroEtichette.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Bold)
        sColNumeroEtichette.Width = 30

        ColonnaDiTestoBarcodeEAN13 = New DataGridViewTextBoxColumn()

        ColonnaDiTestoBarcodeEAN13.HeaderText = "Barcode"

        ColonnaDiTestoBarcodeEAN13.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        ColonnaDiTestoBarcodeEAN13.Width = 100

        ColonnaPulsantePerImmagine = New DataGridViewImageColumn()

        ColonnaPulsantePerImmagine.Image = PulsantePerImmagine.Image
        ColonnaPulsantePerImmagine.DataPropertyName = ""
        ColonnaPulsantePerImmagine.HeaderText = ""
        ColonnaPulsantePerImmagine.Name = ""

        ColonnaPulsantePerImmagine.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaPulsantePerImmagine.Width = 25

        ColonnaPulsanteCreaEAN13 = New DataGridViewButtonColumn()

        ColonnaPulsanteCreaEAN13.Text = "< Crea EAN13"
        ColonnaPulsanteCreaEAN13.DefaultCellStyle.Font = New Font("Verdana", 8, FontStyle.Regular)
        ColonnaPulsanteCreaEAN13.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Every button cell shows the column text "< Crea EAN13" instead of a cell value.
        ColonnaPulsanteCreaEAN13.UseColumnTextForButtonValue = True

        ColonnaPulsanteCreaEAN13.Width = 118

        ' Column indexes are fixed here and used elsewhere by number: 0 and 1 hidden, 2 the
        ' article code that the duplicate check reads, 6 the label count, 7 the barcode text, 8
        ' the image button and 9 the Crea EAN13 button.
        With GrigliaStampaEtichette

            .Columns.Insert(0, sColIndice)
            .Columns.Insert(1, sColCodiceBarre)
            .Columns.Insert(2, sColCodice)
            .Columns.Insert(3, sColDescrizione)
            .Columns.Insert(4, sColTestoLibero)
            .Columns.Insert(5, sColPrezzo)
            .Columns.Insert(6, sColNumeroEtichette)
            .Columns.Insert(7, ColonnaDiTestoBarcodeEAN13)
            .Columns.Insert(8, ColonnaPulsantePerImmagine)
            .Columns.Insert(9, ColonnaPulsanteCreaEAN13)

        End With

        ' Only the text columns 0 to 6 are made unsortable and fixed in width. The barcode and the
        ' two button columns keep their defaults.
        For I = 0 To 6

            GrigliaStampaEtichette.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            GrigliaStampaEtichette.Columns(I).Resizable = DataGridViewTriState.[False]

        Next

        GrigliaStampaEtichette.Columns(0).Visible = False
        GrigliaStampaEtichette.Columns(1).Visible = False

        ' The image is put into column 8 of the last row. On Error Resume Next covers the case
        ' where the grid has no row to address.
        On Error Resume Next
        GrigliaStampaEtichette.Rows.Item(GrigliaStampaEtichette.RowCount - 1).Cells(8).Value = PulsantePerImmagine.Image
        On Error GoTo 0

        ' The counter is reset together with the grid, so the label reads "0 Etichette da
        ' stampare" after every rebuild.
        NumeroEtichetteDaStampareTMP = 0
        LabelEtichetteDaStampare.Text = NumeroEtichetteDaStampareTMP & " Etichette da stampare"

        GrigliaStampaEtichette.Visible = True

        GrigliaStampaEtichette.ClearSelection()

    End Sub

    Public Sub PulisciRiga(ByVal NumeroRiga As Integer)

        ' Blanks every column except the last one. With the ten columns from DimensionaGriglia
        ' this clears indexes 0 to 8 and leaves the Crea EAN13 button column alone.
        For I = 0 To GrigliaStampaEtichette.ColumnCount - 2

            GrigliaStampaEtichette.Rows(NumeroRiga).Cells(I).Value = ""

        Next

    End Sub

    Public Function TrovatoArticoloGiaInDocumento(ByVal CodiceArticolo As String, ByVal NumeroRiga As Integer) As Boolean

        ' Controllo duplicati

        Dim I As Integer
        Dim K As Integer

        TrovatoArticoloGiaInDocumento = False

        ' When NonFareControlloEsistenzaArticoloRipetuto is True, the result is False at once and
        ' no rows are scanned.
        If NonFareControlloEsistenzaArticoloRipetuto = True Then

            Exit Function

        End If

        ' Skips the row being edited (NumeroRiga) so that an article does not match itself. Empty
        ' code cells are also skipped. The match on column 2 ignores case, so "abc" in row 3
        ' matches "ABC" being entered in row 5.
        For I = 0 To GrigliaStampaEtichette.RowCount - 1

            If I <> NumeroRiga Then

                If GrigliaStampaEtichette.Rows(I).Cells(2).Value <> "" Then

                    If UCase(CodiceArticolo) = UCase(ConvertiInStringa(GrigliaStampaEtichette.Rows(I).Cells(2).Value)) Then

                        TrovatoArticoloGiaInDocumento = True

                        Exit For

                    End If

                End If

            End If

        Next

        If TrovatoArticoloGiaInDocumento = False Then

            ' The second pass runs only when no direct match was found. It compares the result of
            ' EsistenzaCodiceCodiceABarre for the entered code with each other row's upper-cased
            ' code. That call is repeated for every non-empty row.
            For K = 0 To GrigliaStampaEtichette.RowCount - 1

                If K <> NumeroRiga Then

                    If GrigliaStampaEtichette.Rows(K).Cells(2).Value <> "" Then

                        If EsistenzaCodiceCodiceABarre(CodiceArticolo) = UCase(ConvertiInStringa(GrigliaStampaEtichette.Rows(K).Cells(2).Value)) Then

                            TrovatoArticoloGiaInDocumento = True

                            Exit For

                        End If

                    End If

                End If

            Next

        End If

    End Function

End Class
