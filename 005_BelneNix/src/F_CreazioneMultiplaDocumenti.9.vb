' Handles the article picker and totals on the multiple-document creation form. GrigliaArticoli is
' a searchable article grid filtered from the code and description boxes, and
' RigheCreazioneMultiplaDocumenti holds the document rows that receive picked articles. Picking an
' article by Enter, by the key matched against NumColArticolo or by the add and insert buttons
' follows one path: check TrovatoArticoloGiaInDocumento, ask before adding a duplicate, keep a
' spare row after the target, call InserisciArticoloInRiga, then hide the picker. Shared fields
' link the handlers: CodiceArticolo holds the selected code, RigaInserimentoArticolo or
' RigaAttuale the target row, and ChiApreArticoli the search box that receives typed keys.
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

#Region "Griglia degli articoli"

    ''' <summary>
    ''' Keyboard handling while the article grid has focus: Enter picks an article, Escape closes
    ''' the picker, and typed characters are forwarded to the search box named in ChiApreArticoli,
    ''' so the user can keep filtering without leaving the grid.
    ''' </summary>
    Private Sub GrigliaArticoli_KeyDown(sender As Object, e As KeyEventArgs) Handles GrigliaArticoli.KeyDown

        Dim Testo As String = ""

        ' With no matching articles there is nothing to pick, so focus goes back to a search box,
        ' preferring the code box when both have text or both are empty.
        If GrigliaArticoli.RowCount = 0 Then

            If CodiceRic.Text <> "" Then
                CodiceRic.Focus()
            ElseIf DescrizioneRic.Text <> "" Then
                DescrizioneRic.Focus()
            Else
                CodiceRic.Focus()
            End If

        Else

            With e
                Select Case .KeyCode

                    Case Keys.Enter

                        ' Suppressing the key stops the grid from also moving its own selection
                        ' down a row on Enter.
                        .SuppressKeyPress = True
                        ' When no row has been clicked or selected, CodiceArticolo is empty and
                        ' the code is read from the grid instead, using its column 1 as the code
                        ' column.
                        If CodiceArticolo.Text = "" Then
                            Testo = GrigliaArticoli.Rows(1).Cells(1).FormattedValue
                        Else
                            Testo = CodiceArticolo.Text
                        End If

                        If Testo <> "" Then

                            If Not TrovatoArticoloGiaInDocumento(Testo, RigaInserimentoArticolo) Then
                                ' If the target is the last document row, one row is appended
                                ' first, so there is always a free row after the one being filled.
                                If RigheCreazioneMultiplaDocumenti.RowCount - 1 = RigaInserimentoArticolo Then
                                    RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                                End If
                                Call InserisciArticoloInRiga(Testo, RigaInserimentoArticolo, FunzioniGenerali.TrovaDatiArticolo(Testo, "Tipologia"))
                                Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                                RigheCreazioneMultiplaDocumenti.Focus()
                                ' Column 3 is the quantity cell
                                ' (ControllaCampiMovimentazioneMagazzino reads quantity from it),
                                ' so the user lands there to type the amount.
                                RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(3, RigaInserimentoArticolo)
                                ' Kit articles are handled differently: the cursor jumps to column
                                ' 0 of the last row and RimaniInCodice is set, instead of staying
                                ' on the quantity cell.
                                If FunzioniGenerali.TrovaDatiArticolo(Testo, "Tipologia") = "ArticoloCompostoKit" Then
                                    RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
                                    RimaniInCodice = True
                                End If
                            Else

                                ' The duplicate check only warns; answering Yes runs the same
                                ' insert steps as for a new article, and answering No empties the
                                ' target row with PulisciRiga.
                                If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then
                                    Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                                    RigheCreazioneMultiplaDocumenti.Focus()
                                    RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigaInserimentoArticolo)
                                    Call PulisciRiga(RigaInserimentoArticolo)
                                Else 'risposta si
                                    If RigheCreazioneMultiplaDocumenti.RowCount - 1 = RigaInserimentoArticolo Then
                                        RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                                    End If
                                    Call InserisciArticoloInRiga(Testo, RigaInserimentoArticolo, FunzioniGenerali.TrovaDatiArticolo(Testo, "Tipologia"))
                                    Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                                    RigheCreazioneMultiplaDocumenti.Focus()
                                    RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(3, RigaInserimentoArticolo)
                                    If FunzioniGenerali.TrovaDatiArticolo(Testo, "Tipologia") = "ArticoloCompostoKit" Then
                                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
                                        RimaniInCodice = True
                                    End If
                                End If

                            End If

                        End If

                    Case Keys.Escape
                        Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheCreazioneMultiplaDocumenti.Focus()
                    ' Backspace removes the last character of the active search box, or of both
                    ' boxes when ChiApreArticoli is empty. The caret is then put at the end, so
                    ' further typing appends.
                    Case Keys.Back 'Cancella qualunque lettera digiti
                        If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                            CodiceRic.Focus()
                            If Len(CodiceRic.Text) > 0 Then
                                ' Mid from position 1 for Len - 1 characters drops only the final
                                ' character, for example "abc" becomes "ab"; the length check
                                ' skips empty text.
                                CodiceRic.Text = Mid(CodiceRic.Text, 1, Len(CodiceRic.Text) - 1)
                            End If
                            CodiceRic.SelectionStart = Len(CodiceRic.Text)
                        End If
                        If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                            DescrizioneRic.Focus()
                            If Len(DescrizioneRic.Text) > 0 Then
                                DescrizioneRic.Text = Mid(DescrizioneRic.Text, 1, Len(DescrizioneRic.Text) - 1)
                            End If
                            DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                        End If
                    ' Key codes 49 to 90 are the top-row keys 1 to 9 and the letters A to Z. The
                    ' lowercased key name is appended, so Keys.B adds "b".
                    Case 49 To 90
                        If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                            CodiceRic.Focus()
                            CodiceRic.Text = CodiceRic.Text & LCase(e.KeyCode.ToString)
                            CodiceRic.SelectionStart = Len(CodiceRic.Text)
                        End If
                        If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                            DescrizioneRic.Focus()
                            DescrizioneRic.Text = DescrizioneRic.Text & LCase(e.KeyCode.ToString)
                            DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                        End If
                    ' Numeric keypad keys are mirrored into the active search box the same way,
                    ' using Val of the key name as the appended text.
                    Case 96 To 105 'tastierino numerico
                        If ChiApreArticoli = "Codice" Or ChiApreArticoli = "" Then
                            CodiceRic.Focus()
                            CodiceRic.Text = CodiceRic.Text & Val(e.KeyCode.ToString)
                            CodiceRic.SelectionStart = Len(CodiceRic.Text)
                        End If
                        If ChiApreArticoli = "Descrizione" Or ChiApreArticoli = "" Then
                            DescrizioneRic.Focus()
                            DescrizioneRic.Text = DescrizioneRic.Text & Val(e.KeyCode.ToString)
                            DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                        End If
                End Select
            End With
        End If

    End Sub

    ''' <summary>
    ''' Copies the code from column 1 of the current article row into CodiceArticolo, and records
    ''' the current document row as the insertion target. The pick handlers read both later.
    ''' </summary>
    Private Sub GrigliaArticoli_Click(sender As Object, e As EventArgs) Handles GrigliaArticoli.Click

        ' Errors are ignored here, so a missing current row in either grid leaves the previous
        ' CodiceArticolo or RigaInserimentoArticolo unchanged rather than raising.
        On Error Resume Next

        If GrigliaArticoli.CurrentRow.Index = 0 Then
            CodiceArticolo.Text = GrigliaArticoli.Rows(0).Cells(1).FormattedValue
        Else
            CodiceArticolo.Text = GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).FormattedValue
        End If
        RigaInserimentoArticolo = RigheCreazioneMultiplaDocumenti.CurrentCell.RowIndex

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Keeps CodiceArticolo in step with keyboard navigation. Moving with the arrows fires
    ''' SelectionChanged but not Click, so the click handler is reused; its arguments are not read.
    ''' </summary>
    Private Sub GrigliaArticoli_SelectionChanged(sender As Object, e As EventArgs) Handles GrigliaArticoli.SelectionChanged

        If GrigliaArticoli.SelectedRows.Count > 0 Then
            GrigliaArticoli_Click("", AcceptButton)
        End If

    End Sub

    ''' <summary>
    ''' Saves the hide-purchase-price option and rebuilds the article grid, keeping the user's
    ''' scroll position.
    ''' </summary>
    Private Sub NascondiPrezzoDiAcquisto_MouseUp(sender As Object, e As MouseEventArgs) Handles NascondiPrezzoDiAcquisto.MouseUp

        Dim RigaSelected As Integer

        On Error Resume Next

        ' Boolean.GetHashCode gives 1 for True and 0 for False, so the setting is stored as an
        ' integer flag.
        Call FunzioniGenerali.ScriviVarInteger("F_SchedaAssistenza_NascondiPrezzoDiAcquisto", NascondiPrezzoDiAcquisto.Checked.GetHashCode)
        ' The first visible row is captured before the refresh, because AggiungiArticolo rebuilds
        ' the grid and resets its scroll.
        RigaSelected = GrigliaArticoli.FirstDisplayedScrollingRowIndex

        Call AggiornaGrigliaArticoli()
        Call CercaInGriglia()

        ' If the rebuilt and refiltered grid is shorter than the saved index, this assignment
        ' fails and On Error Resume Next skips it.
        GrigliaArticoli.FirstDisplayedScrollingRowIndex = RigaSelected

        On Error GoTo 0

    End Sub

#End Region

#Region "Griglia dela ricerca"

    ''' <summary>
    ''' Records the code box as the target for keys typed in the article grid. KeyPreview is turned
    ''' off so form-level key handling does not see keys meant for the box; LostFocus turns it back
    ''' on.
    ''' </summary>
    Private Sub CodiceRic_GotFocus(sender As Object, e As EventArgs) Handles CodiceRic.GotFocus

        ChiApreArticoli = "Codice"
        Me.KeyPreview = False

    End Sub

    Private Sub CodiceRic_LostFocus(sender As Object, e As EventArgs) Handles CodiceRic.LostFocus

        Me.KeyPreview = True

    End Sub

    ''' <summary>
    ''' Up and Down leave the search box for the result grid, so the user can move through matches
    ''' with the arrows.
    ''' </summary>
    Private Sub CodiceRic_KeyDown(sender As Object, e As KeyEventArgs) Handles CodiceRic.KeyDown
        If ((e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up)) Then
            GrigliaArticoli.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Escape (character 27) closes the picker. A keypress whose character code equals
    ''' NumColArticolo picks the article in CodiceArticolo, using the same duplicate check and row
    ''' handling as Enter in the grid.
    ''' </summary>
    Private Sub CodiceRic_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodiceRic.KeyPress

        Dim KeyCodice As Short
        KeyCodice = Asc(e.KeyChar)
        If KeyCodice = 27 Then
            ' The flag is set before focus moves back to the document rows, so it is already set
            ' when that grid's own events run.
            EscCliccatoInMagazzinoNonEseguireCellEndEdit = True
            Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            RigheCreazioneMultiplaDocumenti.Focus()
        End If
        If KeyCodice = NumColArticolo Then
            ' With no matching articles CodiceArticolo could hold a stale code, so nothing is
            ' inserted.
            If GrigliaArticoli.RowCount > 0 Then
                If Not TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, RigaInserimentoArticolo) Then
                    If RigheCreazioneMultiplaDocumenti.RowCount - 1 = RigaInserimentoArticolo Then
                        RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                    End If
                    Call InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                    Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    RigheCreazioneMultiplaDocumenti.Focus()
                    RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(3, RigaInserimentoArticolo)
                    If FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
                        RimaniInCodice = True
                    End If
                Else

                    If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then
                        Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheCreazioneMultiplaDocumenti.Focus()
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigaInserimentoArticolo)
                        Call PulisciRiga(RigaInserimentoArticolo)
                    Else 'risposta si
                        If RigheCreazioneMultiplaDocumenti.RowCount - 1 = RigaInserimentoArticolo Then
                            RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                        End If
                        Call InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                        Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheCreazioneMultiplaDocumenti.Focus()
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(3, RigaInserimentoArticolo)
                        If FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
                            RimaniInCodice = True
                        End If
                    End If

                End If
            End If
        End If
        ' Marks the picking character as handled so it is not typed into the search box.
        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)

    End Sub

    ''' <summary>
    ''' Same role as CodiceRic_GotFocus, for the description box: grid keystrokes are routed here
    ''' and form key preview is paused.
    ''' </summary>
    Private Sub DescrizioneRic_GotFocus(sender As Object, e As EventArgs) Handles DescrizioneRic.GotFocus

        ChiApreArticoli = "Descrizione"
        Me.KeyPreview = False

    End Sub

    Private Sub DescrizioneRic_LostFocus(sender As Object, e As EventArgs) Handles DescrizioneRic.LostFocus

        Me.KeyPreview = True

    End Sub

    Private Sub DescrizioneRic_KeyDown(sender As Object, e As KeyEventArgs) Handles DescrizioneRic.KeyDown
        If ((e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Up)) Then
            GrigliaArticoli.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Description-box version of the pick-by-key logic. It still inserts the code in
    ''' CodiceArticolo, that is the code of the highlighted grid row, not the typed description.
    ''' </summary>
    Private Sub DescrizioneRic_KeyPress(sender As Object, e As KeyPressEventArgs) Handles DescrizioneRic.KeyPress

        Dim KeyCodice As Short
        KeyCodice = Asc(e.KeyChar)
        If KeyCodice = 27 Then
            Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            RigheCreazioneMultiplaDocumenti.Focus()
        End If
        If KeyCodice = NumColArticolo Then
            If GrigliaArticoli.RowCount > 0 Then
                If Not TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, RigaInserimentoArticolo) Then
                    If RigheCreazioneMultiplaDocumenti.RowCount - 1 = RigaInserimentoArticolo Then
                        RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                    End If
                    Call InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                    Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    RigheCreazioneMultiplaDocumenti.Focus()
                    RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(3, RigaInserimentoArticolo)
                    If FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
                        RimaniInCodice = True
                    End If
                Else

                    If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then
                        Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheCreazioneMultiplaDocumenti.Focus()
                        ' On a declined duplicate the cursor goes to column 1 of the target row
                        ' before the row is cleared.
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(1, RigaInserimentoArticolo)
                        Call PulisciRiga(RigaInserimentoArticolo)
                    Else 'risposta si
                        If RigheCreazioneMultiplaDocumenti.RowCount - 1 = RigaInserimentoArticolo Then
                            RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                        End If
                        Call InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                        Call AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheCreazioneMultiplaDocumenti.Focus()
                        RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(3, RigaInserimentoArticolo)
                        If FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                            RigheCreazioneMultiplaDocumenti.CurrentCell = RigheCreazioneMultiplaDocumenti.Item(0, RigheCreazioneMultiplaDocumenti.RowCount - 1)
                            RimaniInCodice = True
                        End If
                    End If

                End If
            End If
        End If
        e.Handled = (Convert.ToInt32(e.KeyChar) = NumColArticolo)

    End Sub

    ''' <summary>
    ''' The filter runs on KeyUp, after the keystroke has already changed the box text, so
    ''' CercaInGriglia sees the updated search string.
    ''' </summary>
    Private Sub CodiceRic_KeyUp(sender As Object, e As KeyEventArgs) Handles CodiceRic.KeyUp

        CercaInGriglia()

    End Sub

    Private Sub DescrizioneRic_KeyUp(sender As Object, e As KeyEventArgs) Handles DescrizioneRic.KeyUp

        CercaInGriglia()

    End Sub

#End Region

#Region "GroupBox Articoli"

    ''' <summary>
    ''' Toggles the article picker. Opening it rebuilds and filters the article grid before showing
    ''' it, so the list reflects current data and the search boxes; the button caption follows the
    ''' state.
    ''' </summary>
    Private Sub ApriMagazzino_Click(sender As Object, e As EventArgs) Handles ApriMagazzino.Click

        If GroupBoxArticoli.Visible = True Then
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            ApriMagazzino.Text = "Apri Elenco Articoli"
            RigheCreazioneMultiplaDocumenti.Focus()
        Else
            AggiornaGrigliaArticoli()
            CercaInGriglia()
            AbilitaDisabilitaGroupBoxArticoli("Abilita")
            ApriMagazzino.Text = "Chiudi Elenco Articoli"
            GrigliaArticoli.Focus()
        End If
        ' Reset on every toggle, so a later F4-driven opening starts from a known state.
        CliccatoF4 = False

    End Sub

    ''' <summary>
    ''' Appends the selected article to the end of the document instead of the tracked insertion
    ''' row.
    ''' </summary>
    Private Sub AggiungiArticolo_Click(sender As Object, e As EventArgs) Handles AggiungiArticolo.Click

        Dim InserisciArticolo As Boolean

        On Error Resume Next

        InserisciArticolo = False

        If GrigliaArticoli.RowCount = 0 Then
            Exit Sub
        End If

        ' Duplicates are looked up using the code in the current article row, checked against the
        ' last document row index.
        If Not TrovatoArticoloGiaInDocumento(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).Value, RigheCreazioneMultiplaDocumenti.RowCount - 1) Then
            InserisciArticolo = True
        Else

            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then
                InserisciArticolo = False
            Else
                InserisciArticolo = True
            End If

        End If

        If InserisciArticolo Then
            RigheCreazioneMultiplaDocumenti.Rows.Add(1)
            ' After Rows.Add the row count grows by one, so RowCount - 2 is the row that was last
            ' before the add. For example 3 rows become 4 and the article goes into index 2.
            Call InserisciArticoloInRiga(CodiceArticolo.Text, RigheCreazioneMultiplaDocumenti.RowCount - 2, FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
            RigheCreazioneMultiplaDocumenti.ClearSelection()
        End If

        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Inserts the selected article at RigaAttuale after the user confirms the highlighted
    ''' position, adding a spare row when the target is the last one.
    ''' </summary>
    Private Sub InserisciArticolo_Click(sender As Object, e As EventArgs) Handles InserisciArticolo.Click

        Dim InserisciArticolo, RigaPiena As Boolean

        If GrigliaArticoli.RowCount = 0 Then
        Else

            If Not TrovatoArticoloGiaInDocumento(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).Value, GrigliaArticoli.CurrentRow.Index) Then
                InserisciArticolo = True
            Else

                If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", vbYesNo + vbQuestion) = vbNo Then
                    InserisciArticolo = False
                Else
                    InserisciArticolo = True
                End If

            End If

            If InserisciArticolo Then

                ' A negative RigaAttuale (no row tracked yet) is treated as the first row.
                If RigaAttuale < 0 Then
                    RigaAttuale = 0
                End If

                ' When the target is the last row, a row is appended and the target steps back
                ' one. For example with 3 rows and RigaAttuale 2, the grid grows to 4 rows and row
                ' 1 is highlighted. RigaPiena remembers the append.
                If RigheCreazioneMultiplaDocumenti.RowCount - 1 = RigaAttuale Then
                    RigheCreazioneMultiplaDocumenti.Rows.Add(1)
                    If RigaAttuale > 0 Then
                        RigaAttuale = RigaAttuale - 1
                    End If
                    RigheCreazioneMultiplaDocumenti.ClearSelection()
                    RigaPiena = True
                End If

                RigheCreazioneMultiplaDocumenti.Rows(RigaAttuale).Selected = True

                If MsgBox("Inserire l'articolo selezionato nella posizione evidenziata?", vbYesNo + vbQuestion) = vbNo Then

                    ' On a No answer, the row at RigaAttuale is removed only when a row was
                    ' appended above, then the highlight is cleared and nothing is inserted.
                    If RigaPiena Then
                        RigheCreazioneMultiplaDocumenti.Rows.RemoveAt(RigaAttuale)
                    End If
                    RigheCreazioneMultiplaDocumenti.ClearSelection()
                    Exit Sub

                Else

                    Call InserisciArticoloInRiga(CodiceArticolo.Text, RigaAttuale, FunzioniGenerali.TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                    RigheCreazioneMultiplaDocumenti.ClearSelection()

                End If

            End If
        End If

    End Sub

#End Region

#Region "Nella riga di inserimento articolo"

    Private Sub QtaInserimentoArticoloInGriglia_GotFocus(sender As Object, e As EventArgs) Handles QtaInserimentoArticoloInGriglia.GotFocus

        QtaInserimentoArticoloInGriglia.SelectAll()

    End Sub

    ''' <summary>
    ''' Typing a period (46) enters a comma instead, so the decimal separator is always a comma. The
    ''' key matching NumColArticolo is swallowed so it does not reach the box.
    ''' </summary>
    Private Sub QtaInserimentoArticoloInGriglia_KeyPress(sender As Object, e As KeyPressEventArgs) Handles QtaInserimentoArticoloInGriglia.KeyPress

        Dim KeyCodice As Short

        KeyCodice = Asc(e.KeyChar)
        If KeyCodice = 46 Then e.KeyChar = ","
        If KeyCodice = NumColArticolo Then e.Handled = True

    End Sub

    ''' <summary>
    ''' Normalises the quantity when leaving the box and saves it as the default for later
    ''' insertions.
    ''' </summary>
    Private Sub QtaInserimentoArticoloInGriglia_LostFocus(sender As Object, e As EventArgs) Handles QtaInserimentoArticoloInGriglia.LostFocus

        QtaInserimentoArticoloInGriglia.Text = FormatNumber(FunzioniGenerali.ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text), g_DecimaliQta)

        ' Zero, negative or unparsable quantities fall back to 1; for example typing -3 leaves the
        ' box showing 1 with g_DecimaliQta decimals.
        If FunzioniGenerali.ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) <= 0 Then
            QtaInserimentoArticoloInGriglia.Text = FormatNumber(1, g_DecimaliQta)
        End If

        Call FunzioniGenerali.ScriviVarDouble("F_Documenti_QtaInserimentoArticoloInGriglia", FunzioniGenerali.ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text))

    End Sub

#End Region

    ''' <summary>
    ''' For each document row whose NumColArticolo cell equals 1, copies the column 3 quantity into
    ''' the NumColScarica column. Other rows keep whatever NumColScarica already holds.
    ''' </summary>
    Public Sub ControllaCampiMovimentazioneMagazzino()

        Dim I As Integer
        Dim Quantita As Double

        For I = 0 To RigheCreazioneMultiplaDocumenti.RowCount - 1
            If RigheCreazioneMultiplaDocumenti.Rows(I).Cells(NumColArticolo).Value = 1 Then

                Quantita = FunzioniGenerali.ConvertiInNumero(RigheCreazioneMultiplaDocumenti.Rows(I).Cells(3).Value)
                RigheCreazioneMultiplaDocumenti.Rows(I).Cells(NumColScarica).Value = Quantita

            End If
        Next

    End Sub

    ''' <summary>
    ''' Recomputes the footer totals from scratch by summing every document row. Taxable amount,
    ''' column 16 and the VAT-inclusive column go into three running sums, each shown with
    ''' g_DecimaliValuta decimals and a euro sign.
    ''' </summary>
    Public Sub CalcolaTotali()

        Dim I As Integer
        Dim TmpImponibile, TmpIva, TmpTotale As Double

        TmpIva = 0
        TmpImponibile = 0
        TmpTotale = 0
        For I = 0 To RigheCreazioneMultiplaDocumenti.RowCount - 1
            ' FormattedValue is the displayed text, so each cell is parsed back to a number; two
            ' rows showing 10 and 5.5 give a taxable total of 15.5.
            TmpImponibile = TmpImponibile + FunzioniGenerali.ConvertiInNumeroPerDB(RigheCreazioneMultiplaDocumenti.Rows(I).Cells(NumColImponibile).FormattedValue)
            TmpIva = TmpIva + FunzioniGenerali.ConvertiInNumeroPerDB(RigheCreazioneMultiplaDocumenti.Rows(I).Cells(16).FormattedValue)
            TmpTotale = TmpTotale + FunzioniGenerali.ConvertiInNumeroPerDB(RigheCreazioneMultiplaDocumenti.Rows(I).Cells(NumColIvato).FormattedValue)
        Next

        TotaleImponibile.Text = FormatNumber(TmpImponibile, g_DecimaliValuta) & " €"
        TotaleIva.Text = FormatNumber(TmpIva, g_DecimaliValuta) & " €"
        TotaleDocumento.Text = FormatNumber(TmpTotale, g_DecimaliValuta) & " €"

    End Sub

    ''' <summary>
    ''' Code list and display list are paired by position only, so both combo boxes must be filled
    ''' in the same order.
    ''' </summary>
    Private Sub Pagamento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Pagamento.SelectedIndexChanged
        CodicePagamento.SelectedIndex = Pagamento.SelectedIndex
    End Sub

    ''' <summary>
    ''' Same index pairing between the shown document type and its code list.
    ''' </summary>
    Private Sub Documento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Documento.SelectedIndexChanged
        CodicePrimoDocumento.SelectedIndex = Documento.SelectedIndex
    End Sub

    ''' <summary>
    ''' Shows how many documents will be created, one per customer row. The create button is enabled
    ''' only when at least one customer row exists.
    ''' </summary>
    Private Sub GrigliaClienti_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles GrigliaClienti.RowsAdded
        LabelFattureDaCreare.Text = "Documenti da creare: " & GrigliaClienti.RowCount
        If GrigliaClienti.RowCount > 0 Then
            CreaDocumenti.Enabled = True
        Else
            CreaDocumenti.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Mirror of RowsAdded, so the count and button state also update when customers are removed,
    ''' including when the last one is removed and the button turns off.
    ''' </summary>
    Private Sub GrigliaClienti_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles GrigliaClienti.RowsRemoved
        LabelFattureDaCreare.Text = "Documenti da creare: " & GrigliaClienti.RowCount
        If GrigliaClienti.RowCount > 0 Then
            CreaDocumenti.Enabled = True
        Else
            CreaDocumenti.Enabled = False
        End If
    End Sub

End Class
