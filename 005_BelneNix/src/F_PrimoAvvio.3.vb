' Builds and maintains PanelInfo's tab pages, the layout of the form's group boxes, and the column
' sets of three information grids. AggiornaSituazioneSezioni decides which section pages to show,
' in what order and which to select, from the rows of GrigliaSezioni and the permission flags. It
' relies on TrovaPosizioneSezioneNEW to turn a grid row index into a valid insertion index.
' DisegnaForm positions GroupBoxMenu, GroupBoxInfoNews and PanelInfo from the form's size and the
' news box's visibility and height, so those must be set before it runs. The three Dimensiona
' builders add columns only to an empty grid, so they can be called repeatedly without duplicating
' columns.
Partial Public Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

#Region "Dichiarazioni"

#End Region

#Region "Sezioni"

    ''' <summary>
    ''' Rebuilds PanelInfo's pages from GrigliaSezioni, where column 0 holds the section name,
    ''' column 4 whether the section is shown, and column 5 whether it is the one to select. Known
    ''' names map to fixed TabPage fields, and a row with any other name is ignored. After the pages
    ''' are placed and one is selected, users other than "Amministratore" lose the pages their
    ''' permission flags do not allow.
    ''' </summary>
    Public Sub AggiornaSituazioneSezioni()

        ' Starting from an empty collection means every call rebuilds the order from the grid. The
        ' Contains checks below only matter when the same name appears in more than one row.
        PanelInfo.TabPages.Clear()

        ' Holds the name of the section to select. When several rows have column 5 set the last
        ' one wins. When none do it stays empty, no Case below matches, and SelectedTab is not set
        ' here.
        Dim Altro As String = ""

        ' Rows are processed top to bottom, and each page is inserted at its row index clamped to
        ' the current page count, so the tabs follow grid order even when rows are skipped.
        ' Example: with rows 0 and 2 shown and row 1 not, row 0 goes to position 0 and row 2 finds
        ' one page and is appended at position 1.
        For NumeroRiga As Integer = 0 To GrigliaSezioni.RowCount - 1

            ' This check runs for every row, shown or not, so a section whose row is not shown can
            ' still be chosen here. It is then simply not found when selecting below.
            If ConvertiTrueFalse(GrigliaSezioni.Rows(NumeroRiga).Cells(5).Value) = 1 Then
                Altro = GrigliaSezioni.Rows(NumeroRiga).Cells(0).FormattedValue
            End If

            If ConvertiTrueFalse(GrigliaSezioni.Rows(NumeroRiga).Cells(4).Value) = 1 Then

                Select Case GrigliaSezioni.Rows(NumeroRiga).Cells(0).FormattedValue
                    Case "Dashboard"
                        If Not PanelInfo.TabPages.Contains(TabPageDashboard) Then
                            PanelInfo.TabPages.Insert(TrovaPosizioneSezioneNEW(NumeroRiga), TabPageDashboard)
                        End If
                    Case "Documenti"
                        If Not PanelInfo.TabPages.Contains(TabPageDocumenti) Then
                            PanelInfo.TabPages.Insert(TrovaPosizioneSezioneNEW(NumeroRiga), TabPageDocumenti)
                        End If
                    Case "Scadenze"
                        If Not PanelInfo.TabPages.Contains(TabPageScadenze) Then
                            PanelInfo.TabPages.Insert(TrovaPosizioneSezioneNEW(NumeroRiga), TabPageScadenze)
                        End If
                    Case "Sottoscorta"
                        If Not PanelInfo.TabPages.Contains(TabPageSottoscorta) Then
                            PanelInfo.TabPages.Insert(TrovaPosizioneSezioneNEW(NumeroRiga), TabPageSottoscorta)
                        End If
                    Case "Memo"
                        If Not PanelInfo.TabPages.Contains(TabPageMemo) Then
                            PanelInfo.TabPages.Insert(TrovaPosizioneSezioneNEW(NumeroRiga), TabPageMemo)
                        End If
                    Case "Automezzi"
                        If Not PanelInfo.TabPages.Contains(TabPageAutomezzi) Then
                            PanelInfo.TabPages.Insert(TrovaPosizioneSezioneNEW(NumeroRiga), TabPageAutomezzi)
                        End If
                    Case "Lavagna"
                        If Not PanelInfo.TabPages.Contains(TabPageLavagna) Then
                            PanelInfo.TabPages.Insert(TrovaPosizioneSezioneNEW(NumeroRiga), TabPageLavagna)
                            ' The content is loaded only when the page is newly inserted. Because
                            ' the collection was cleared at the top, this happens on each call for
                            ' the first shown Lavagna row.
                            CaricaContenutoLavagna()
                        End If
                End Select
            Else

                ' A removal here only has an effect if an earlier row with the same name already
                ' added the page during this call.
                Select Case GrigliaSezioni.Rows(NumeroRiga).Cells(0).FormattedValue
                    Case "Dashboard"
                        If PanelInfo.TabPages.Contains(TabPageDashboard) Then
                            PanelInfo.TabPages.Remove(TabPageDashboard)
                        End If
                    Case "Documenti"
                        If PanelInfo.TabPages.Contains(TabPageDocumenti) Then
                            PanelInfo.TabPages.Remove(TabPageDocumenti)
                        End If
                    Case "Scadenze"
                        If PanelInfo.TabPages.Contains(TabPageScadenze) Then
                            PanelInfo.TabPages.Remove(TabPageScadenze)
                        End If
                    Case "Sottoscorta"
                        If PanelInfo.TabPages.Contains(TabPageSottoscorta) Then
                            PanelInfo.TabPages.Remove(TabPageSottoscorta)
                        End If
                    Case "Memo"
                        If PanelInfo.TabPages.Contains(TabPageMemo) Then
                            PanelInfo.TabPages.Remove(TabPageMemo)
                        End If
                    Case "Automezzi"
                        If PanelInfo.TabPages.Contains(TabPageAutomezzi) Then
                            PanelInfo.TabPages.Remove(TabPageAutomezzi)
                        End If
                    Case "Lavagna"
                        If PanelInfo.TabPages.Contains(TabPageLavagna) Then
                            PanelInfo.TabPages.Remove(TabPageLavagna)
                        End If

                End Select

            End If

        Next

        ' The named page is selected only if it is present, so a preferred section whose row is
        ' not shown is skipped.
        Select Case Altro

            Case "Dashboard"
                If PanelInfo.TabPages.Contains(TabPageDashboard) = True Then
                    PanelInfo.SelectedTab = TabPageDashboard
                End If
            Case "Documenti"
                If PanelInfo.TabPages.Contains(TabPageDocumenti) = True Then
                    PanelInfo.SelectedTab = TabPageDocumenti
                End If
            Case "Scadenze"
                If PanelInfo.TabPages.Contains(TabPageScadenze) = True Then
                    PanelInfo.SelectedTab = TabPageScadenze
                End If
            Case "Sottoscorta"
                If PanelInfo.TabPages.Contains(TabPageSottoscorta) = True Then
                    PanelInfo.SelectedTab = TabPageSottoscorta
                End If
            Case "Memo"
                If PanelInfo.TabPages.Contains(TabPageMemo) = True Then
                    PanelInfo.SelectedTab = TabPageMemo
                End If
            Case "Automezzi"
                If PanelInfo.TabPages.Contains(TabPageAutomezzi) = True Then
                    PanelInfo.SelectedTab = TabPageAutomezzi
                End If
            Case "Lavagna"
                If PanelInfo.TabPages.Contains(TabPageLavagna) = True Then
                    PanelInfo.SelectedTab = TabPageLavagna
                End If

        End Select

        ' This filtering runs after the selection, so the page just selected may be removed here.
        ' The "Amministratore" user skips the filtering entirely.
        If g_Utente <> "Amministratore" Then

            ' The Documenti page is removed when either documents flag is missing, and Dashboard
            ' is removed with it. This check only fires when the Documenti page is present, so
            ' Dashboard is not removed on its own.
            If (Not g_PermessiDocumenti Or Not g_PermessiDocumentiRicercaAvanzata) And PanelInfo.TabPages.Contains(TabPageDocumenti) = True Then
                PanelInfo.TabPages.Remove(TabPageDocumenti)
                PanelInfo.TabPages.Remove(TabPageDashboard)
            End If
            ' The magazzino flag affects only the Sottoscorta page.
            If Not g_PermessiMagazzino And PanelInfo.TabPages.Contains(TabPageSottoscorta) = True Then
                PanelInfo.TabPages.Remove(TabPageSottoscorta)
            End If
            ' A missing scadenzario flag also removes Dashboard. Dashboard is removed only through
            ' this check and the documents check, and each fires only when its own page is
            ' present.
            If Not g_PermessiScadenzario And PanelInfo.TabPages.Contains(TabPageScadenze) = True Then
                PanelInfo.TabPages.Remove(TabPageScadenze)
                PanelInfo.TabPages.Remove(TabPageDashboard)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Turns a grid row index into an insertion index between 0 and PanelInfo's page count. An
    ''' index below Count comes back unchanged and a higher one returns Count, which appends. Row 8
    ''' (NumeroTabPage - 1) is always appended, even when nine or more pages exist. Examples with 3
    ''' pages: 1 gives 1, 5 gives 3, 8 gives 3. A negative input passes both checks and returns the
    ''' Function's default of 0.
    ''' </summary>
    Public Function TrovaPosizioneSezioneNEW(Predefinita As Integer) As Integer

        ' Only NumeroTabPage - 1, that is 8, is used below, as the row index that is always
        ' appended.
        Dim NumeroTabPage As Integer = 9

        ' With at least one page, row 8 is caught on the first iteration because index 0 never
        ' equals 8. Any other index below Count is returned when the loop reaches it.
        For indice As Integer = 0 To PanelInfo.TabPages.Count - 1
            If indice = Predefinita Then
                Return indice
            ElseIf Predefinita = NumeroTabPage - 1 Then
                Return PanelInfo.TabPages.Count
            End If
        Next

        ' Reached when Predefinita is not below Count, including an empty collection where row 0
        ' returns 0. In every such case Count is a valid Insert index that appends.
        If Predefinita > PanelInfo.TabPages.Count - 1 Then
            Return PanelInfo.TabPages.Count
        Else

        End If

    End Function

    ''' <summary>
    ''' Clearing the selection on every change keeps GrigliaSezioni from showing any selected row.
    ''' </summary>
    Private Sub GrigliaSezioni_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaSezioni.SelectionChanged
        GrigliaSezioni.ClearSelection()
    End Sub

#End Region

#Region "Disegna Form"

    ''' <summary>
    ''' Lays out the group boxes and PanelInfo from the form's current Width and Height. It then
    ''' makes the four information grids visible, clears the two border-drawing flags, and applies
    ''' the licence restriction.
    ''' </summary>
    Public Sub DisegnaForm()

        ' With Resume Next, a runtime error on any step is skipped and the next line runs, so one
        ' failing step does not stop the rest of the layout.
        On Error Resume Next

        Dim altezzaIniziale As Integer = 10
        ' PanelInfo is placed at x 259 below, so its right edge falls 17 pixels inside the form's
        ' width.
        PanelInfo.Width = Me.Width - 276

        ' Without GroupBoxInfoNews, the menu starts at y 72 and PanelInfo at y 79. Their heights
        ' are the form height less 113 and 120 respectively.
        If Not GroupBoxInfoNews.Visible Then
            GroupBoxMenu.Location = New System.Drawing.Point(3, 72)
            GroupBoxMenu.Height = Me.Height - 113
            PanelInfo.Location = New System.Drawing.Point(259, 79)
            PanelInfo.Height = Me.Height - 120
        Else
            ' When GroupBoxInfoNews is shown it takes the top slot. The menu and panel move down
            ' by its height less 4 pixels of overlap and are shortened by the same amount.
            ' Example: with form height 800 and news height 100, the menu is at y 168 with height
            ' 591, and the panel at y 175 with height 584.
            GroupBoxInfoNews.Location = New System.Drawing.Point(3, 72)
            GroupBoxMenu.Location = New System.Drawing.Point(3, 72 + GroupBoxInfoNews.Height - 4)
            GroupBoxMenu.Height = Me.Height - 113 - GroupBoxInfoNews.Height + 4
            PanelInfo.Location = New System.Drawing.Point(259, 79 + GroupBoxInfoNews.Height - 4)
            PanelInfo.Height = Me.Height - 120 - GroupBoxInfoNews.Height + 4
        End If

        ' Each grid is hidden and then shown again, so all four end up visible whatever their
        ' previous state.
        GrigliaScadenze.Visible = False
        GrigliaSottoScorta.Visible = False
        GrigliaUltimiDocumenti.Visible = False
        GrigliaMemo.Visible = False

        GrigliaScadenze.Visible = True
        GrigliaSottoScorta.Visible = True
        GrigliaUltimiDocumenti.Visible = True
        GrigliaMemo.Visible = True

        ' Both flags are reset to False on every layout pass.
        NonEseguireDisegnaBordiPanel = False
        NonEseguireDisegnaBordiPanelAggiornamentoNecessario = False

        ' For this licence type the four items are disabled. Nothing here enables them again for
        ' other types.
        If g_TipoLicenza = "SollerixRead" Then
            Configurazioni.Enabled = False
            Utility.Enabled = False
            Tabelle.Enabled = False
            VenditaAlBanco.Enabled = False
        End If

        ' With more than two rows, the grid scrolls so that the second-to-last row is the first
        ' one displayed. Example: with 10 rows the first displayed index becomes 8.
        If GrigliaMemo.RowCount > 2 Then
            GrigliaMemo.FirstDisplayedScrollingRowIndex = GrigliaMemo.RowCount - 2
        End If

        ' Turns off the Resume Next handling before returning.
        On Error GoTo 0

    End Sub

#End Region

#Region "Griglie"

    ''' <summary>
    ''' Builds GrigliaScadenze's seven columns once. If any column already exists it returns at once
    ''' and leaves Visible untouched. Otherwise the grid is hidden while columns are added and shown
    ''' again at the end.
    ''' </summary>
    Public Sub DimensionaGrigliaScadenze()

        If GrigliaScadenze.ColumnCount > 0 Then
            Exit Sub
        Else
            GrigliaScadenze.Visible = False
        End If

        ' Column 0 carries the IndiceScadenza value per row and is hidden below.
        Dim ColonnaIndiceScadenza As New DataGridViewTextBoxColumn
        ColonnaIndiceScadenza.HeaderText = "IndiceScadenza"
        ColonnaIndiceScadenza.Width = 110

        Dim ColonnaTipo As New DataGridViewTextBoxColumn
        ColonnaTipo.HeaderText = "Tipo"
        ColonnaTipo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaTipo.Width = 60

        Dim ColonnaData As New DataGridViewTextBoxColumn
        ColonnaData.HeaderText = "Data"
        ColonnaData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaData.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaData.Width = 80

        Dim ColonnaClienteFornitore As New DataGridViewTextBoxColumn
        ColonnaClienteFornitore.HeaderText = "Cliente / Fornitore"
        ColonnaClienteFornitore.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaClienteFornitore.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaImporto As New DataGridViewTextBoxColumn
        ColonnaImporto.HeaderText = "Importo"
        ColonnaImporto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Importo and Residuo both use g_FormatoValuta and right alignment.
        ColonnaImporto.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaImporto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaImporto.Width = 90

        Dim ColonnaResiduo As New DataGridViewTextBoxColumn
        ColonnaResiduo.HeaderText = "Residuo"
        ColonnaResiduo.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaResiduo.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaResiduo.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaResiduo.Width = 90

        ' Because UseColumnTextForButtonValue is set, every button in this column shows "Apri"
        ' whatever the cell value is.
        Dim ColonnaApri As New DataGridViewButtonColumn
        With ColonnaApri
            .Text = "Apri"
            .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
            .DataPropertyName = ("")
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 40
        End With

        'Inserisco le colonne nella griglia
        GrigliaScadenze.Columns.Insert(0, ColonnaIndiceScadenza)
        ' Inserting at indices 0 through 6 into an empty collection gives the same order as
        ' appending. It also fixes the indices the Item calls below refer to.
        GrigliaScadenze.Columns.Insert(1, ColonnaTipo)
        GrigliaScadenze.Columns.Insert(2, ColonnaData)
        GrigliaScadenze.Columns.Insert(3, ColonnaClienteFornitore)
        GrigliaScadenze.Columns.Insert(4, ColonnaImporto)
        GrigliaScadenze.Columns.Insert(5, ColonnaResiduo)
        GrigliaScadenze.Columns.Insert(6, ColonnaApri)

        GrigliaScadenze.Columns.Item(0).Visible = False

        ' Every column is NotSortable, so clicking a header does not reorder the rows, and they
        ' stay in the order they were added.
        GrigliaScadenze.Columns.Item(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaScadenze.Columns.Item(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaScadenze.Columns.Item(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaScadenze.Columns.Item(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaScadenze.Columns.Item(4).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaScadenze.Columns.Item(5).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaScadenze.Columns.Item(6).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaScadenze.Visible = True

    End Sub

    ''' <summary>
    ''' Uses the same once-only pattern for GrigliaSottoScorta, with nine columns. The grid is
    ''' hidden during construction and shown at the end.
    ''' </summary>
    Public Sub DimensionaGrigliaSottoScorta()

        If GrigliaSottoScorta.ColumnCount > 0 Then
            Exit Sub
        Else
            GrigliaSottoScorta.Visible = False
        End If

        ' This column is hidden below, and its width is set to its MinimumWidth.
        Dim ColonnaIndiceArticolo As New DataGridViewTextBoxColumn
        ColonnaIndiceArticolo.HeaderText = "IndiceArticolo"
        ColonnaIndiceArticolo.Width = ColonnaIndiceArticolo.MinimumWidth

        Dim ColonnaCodice As New DataGridViewTextBoxColumn
        ColonnaCodice.HeaderText = "Codice"
        ColonnaCodice.Width = 90
        ColonnaCodice.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)

        Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        Dim ColonnaUnitaMisura As New DataGridViewTextBoxColumn
        ColonnaUnitaMisura.HeaderText = "UM"
        ColonnaUnitaMisura.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaUnitaMisura.Width = 40

        Dim ColonnaQta As New DataGridViewTextBoxColumn
        ColonnaQta.HeaderText = "Q.tà"
        ColonnaQta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The three quantity columns use g_FormatoQta, and the purchase price column uses
        ' g_FormatoValuta.
        ColonnaQta.DefaultCellStyle.Format = g_FormatoQta
        ColonnaQta.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaQta.Width = 90

        Dim ColonnaScorta As New DataGridViewTextBoxColumn
        ColonnaScorta.HeaderText = "Scor. Min."
        ColonnaScorta.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaScorta.DefaultCellStyle.Format = g_FormatoQta
        ColonnaScorta.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaScorta.Width = 90

        Dim ColonnaScortaRiordino As New DataGridViewTextBoxColumn
        ColonnaScortaRiordino.HeaderText = "Q.tà Rior."
        ColonnaScortaRiordino.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaScortaRiordino.DefaultCellStyle.Format = g_FormatoQta
        ColonnaScortaRiordino.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaScortaRiordino.Width = 90

        Dim ColonnaPrezzoAcquisto As New DataGridViewTextBoxColumn
        ColonnaPrezzoAcquisto.HeaderText = "Prezzo Acq."
        ColonnaPrezzoAcquisto.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ColonnaPrezzoAcquisto.DefaultCellStyle.Format = g_FormatoValuta
        ColonnaPrezzoAcquisto.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaPrezzoAcquisto.Width = 90

        ' The last column, index 8, is a check box column headed "S".
        Dim ColonnaSegnalazione As New DataGridViewCheckBoxColumn
        ColonnaSegnalazione.HeaderText = "S"
        ColonnaSegnalazione.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaSegnalazione.Width = 30

        'Inserisco le colonne nella griglia
        GrigliaSottoScorta.Columns.Insert(0, ColonnaIndiceArticolo)
        GrigliaSottoScorta.Columns.Insert(1, ColonnaCodice)
        GrigliaSottoScorta.Columns.Insert(2, ColonnaDescrizione)
        GrigliaSottoScorta.Columns.Insert(3, ColonnaUnitaMisura)
        GrigliaSottoScorta.Columns.Insert(4, ColonnaQta)
        GrigliaSottoScorta.Columns.Insert(5, ColonnaScorta)
        GrigliaSottoScorta.Columns.Insert(6, ColonnaScortaRiordino)
        GrigliaSottoScorta.Columns.Insert(7, ColonnaPrezzoAcquisto)
        GrigliaSottoScorta.Columns.Insert(8, ColonnaSegnalazione)

        ' Only column 0 is hidden in this grid, and the other eight are shown.
        GrigliaSottoScorta.Columns.Item(0).Visible = False

        GrigliaSottoScorta.Columns.Item(0).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(1).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(2).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(3).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(4).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(5).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(6).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(7).SortMode = DataGridViewColumnSortMode.NotSortable
        GrigliaSottoScorta.Columns.Item(8).SortMode = DataGridViewColumnSortMode.NotSortable

        GrigliaSottoScorta.Visible = True

    End Sub

    ''' <summary>
    ''' Uses the same once-only pattern for GrigliaMemo, with seven columns. Columns 0 and 6 are
    ''' hidden after insertion.
    ''' </summary>
    Public Sub DimensionaGrigliaMemo()

        If GrigliaMemo.ColumnCount > 0 Then
            Exit Sub
        Else
            GrigliaMemo.Visible = False
        End If

        Dim ColonnaIndice As New DataGridViewTextBoxColumn
        ColonnaIndice.HeaderText = "Indice"
        ColonnaIndice.Width = ColonnaIndice.MinimumWidth

        Dim ColonnaData As New DataGridViewTextBoxColumn
        ColonnaData.DataPropertyName = ("")
        ColonnaData.HeaderText = "Data"
        ColonnaData.Name = ""
        ColonnaData.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaData.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaData.Width = 80

        Dim ColonnaDescrizione As New DataGridViewTextBoxColumn
        ColonnaDescrizione.HeaderText = "Descrizione"
        ColonnaDescrizione.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaDescrizione.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

        ' The image column at index 3 has an empty header and a width of 20.
        Dim ColonnaAllegato As New DataGridViewImageColumn
        ColonnaAllegato.HeaderText = ""
        ColonnaAllegato.Width = 20

        Dim ColonnaEseguita As New DataGridViewCheckBoxColumn
        ColonnaEseguita.HeaderText = "Eseguita"
        ColonnaEseguita.DefaultCellStyle.Font = New Font("Arial", 9, FontStyle.Regular)
        ColonnaEseguita.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ColonnaEseguita.Width = 70

        Dim ColonnaApri As New DataGridViewButtonColumn
        With ColonnaApri
            .Text = "Apri"
            .DefaultCellStyle.Font = New System.Drawing.Font("Arial", 8, FontStyle.Regular)
            .DataPropertyName = ""
            .UseColumnTextForButtonValue = True
            .HeaderText = ""
            .Name = ""
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Width = 40
        End With

        ' Column 6 holds NumeroAllegati and is hidden below, alongside the Indice column.
        Dim ColonnaNumeroAllegati As New DataGridViewTextBoxColumn
        ColonnaNumeroAllegati.HeaderText = "NumeroAllegati"
        ColonnaNumeroAllegati.Width = 100

        'Inserisco le colonne nella griglia
        GrigliaMemo.Columns.Insert(0, ColonnaIndice)
        GrigliaMemo.Columns.Insert(1, ColonnaData)
        GrigliaMemo.Columns.Insert(2, ColonnaDescrizione)
        GrigliaMemo.Columns.Insert(3, ColonnaAllegato)
        GrigliaMemo.Columns.Insert(4, ColonnaEseguita)
        GrigliaMemo.Columns.Insert(5, ColonnaApri)
        GrigliaMemo.Columns.Insert(6, ColonnaNumeroAllegati)

        GrigliaMemo.Columns.Item(0).Visible = False
        GrigliaMemo.Columns.Item(6).Visible = False

        ' Here the sort mode is set in a loop over ColumnCount instead of one line per index, so
        ' every column present after the inserts is covered.
        For i As Integer = 0 To GrigliaMemo.ColumnCount - 1
            GrigliaMemo.Columns.Item(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        GrigliaMemo.Visible = True

    End Sub

#End Region

End Class
