' Manages the article picker of the service sheet form and the repricing of its rows. Typing in
' the code or description search box refilters the article grid on each key release. The key whose
' code equals NumColArticolo inserts the current article into row RigaInserimentoArticolo through
' InserisciArticoloInRiga, after a duplicate check by TrovatoArticoloGiaInDocumento; two buttons
' insert it instead by appending a row or at RigaAttuale. The picker group box is shown and hidden
' through AbilitaDisabilitaGroupBoxArticoli, and KeyPreview is off while a search box has focus.
' Changing the price list saves the choice, refreshes the picker and reprices the filled article
' rows through ModificaPrezziRighe, which ends with CalcolaTotali.
Imports System.Math
Imports System.Drawing.Printing

Partial Public Class F_SchedaAssistenza

    Inherits System.Windows.Forms.Form

#Region "Eventi Controlli Griglia Articoli"

    Private Sub CodiceRic_GotFocus(sender As Object, e As System.EventArgs) Handles CodiceRic.GotFocus
        ' Records which search box opened the picker, and turns off form-level key preview so the
        ' form's own key handling does not catch keys typed into the search text.
        ChiApreArticoli = "Codice"
        Me.KeyPreview = False
    End Sub

    Private Sub CodiceRic_LostFocus(sender As Object, e As System.EventArgs) Handles CodiceRic.LostFocus
        ' Restores form-level key preview once the search box is left, matching the GotFocus
        ' handler; without it the form's keyboard handling would stay off after the picker closes.
        Me.KeyPreview = True
    End Sub

    Private Sub CodiceRic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodiceRic.KeyDown
        ' Up and Down arrows jump from the search text into the article grid so the user can pick
        ' a result by keyboard.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
            GrigliaArticoli.Focus()
        End If
    End Sub


    Private Sub CodiceRic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodiceRic.KeyPress

        ' Escape (character code 27) closes the picker and returns focus to the sheet rows without
        ' inserting anything.
        If (Asc(e.KeyChar) = 27) Then
            ' The flag is set before the focus change because moving focus back to RigheAssistenza
            ' can raise its cell events, and this is the flag those events consult.
            EscCliccatoInMagazzinoNonEseguireCellEndEdit = True 'se clicco esc durante il controllo dell'articolo in magazzino non deve eseguire celendedit...
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            RigheAssistenza.Focus()
        End If

        ' Insertion only happens when the typed key's code equals NumColArticolo and the filtered
        ' grid has at least one result; with an empty grid the key does nothing.
        If Asc(e.KeyChar) = NumColArticolo Then
            If GrigliaArticoli.RowCount > 0 Then
                ' The duplicate check looks up CodiceArticolo.Text, the code of the article
                ' currently shown by the picker, against the document while ignoring nothing but
                ' the target row index.
                If TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, RigaInserimentoArticolo) = False Then
                    ' When the target row is the last grid row, a new row is added first so that a
                    ' blank row is still left below the inserted article.
                    If RigheAssistenza.RowCount - 1 = RigaInserimentoArticolo Then
                        RigheAssistenza.Rows.Add(1)
                    End If
                    'inserisco articolo come nuova riga
                    InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                    AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    RigheAssistenza.Focus()
                    ' After inserting, the cursor moves to column 3 of the new row so the quantity
                    ' can be typed straight away.
                    RigheAssistenza.CurrentCell = RigheAssistenza(3, RigaInserimentoArticolo)
                    'se è un kit devo comportarmi come il codice rapido
                    If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                        RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.RowCount - 1)
                        RimaniInCodice = True
                    End If
                Else
                    ' Duplicate found: answering No clears the target row and puts the cursor on
                    ' the code column; answering Yes runs the same insertion path as the
                    ' non-duplicate case.
                    If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheAssistenza.Focus()
                        RigheAssistenza.CurrentCell = RigheAssistenza(0, RigaInserimentoArticolo)
                        PulisciRiga(RigaInserimentoArticolo)
                    Else
                        If RigheAssistenza.RowCount - 1 = RigaInserimentoArticolo Then
                            RigheAssistenza.Rows.Add(1)
                        End If
                        'inserisco articolo come nuova riga
                        InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheAssistenza.Focus()
                        RigheAssistenza.CurrentCell = RigheAssistenza(3, RigaInserimentoArticolo)
                        'se è un kit devo comportarmi come il codice rapido
                        If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                            RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.RowCount - 1)
                            RimaniInCodice = True
                        End If
                    End If
                End If
            End If
        End If

        'annullo tasto acapo
        Dim miocar As Integer
        ' Marks the key as handled only when its code equals NumColArticolo, so that key is kept
        ' out of the search text while every other character is typed normally.
        miocar = Convert.ToInt32(e.KeyChar)
        e.Handled = miocar = NumColArticolo

    End Sub

    Private Sub DescrizioneRic_GotFocus(sender As Object, e As System.EventArgs) Handles DescrizioneRic.GotFocus
        ChiApreArticoli = "Descrizione"
        Me.KeyPreview = False
    End Sub

    Private Sub DescrizioneRic_LostFocus(sender As Object, e As System.EventArgs) Handles DescrizioneRic.LostFocus
        Me.KeyPreview = True
    End Sub

    Private Sub DescrizioneRic_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DescrizioneRic.KeyDown
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
            GrigliaArticoli.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors CodiceRic_KeyPress, with two differences: Escape here does not set
    ''' EscCliccatoInMagazzinoNonEseguireCellEndEdit, and on a refused duplicate the cursor returns
    ''' to column 1 instead of column 0.
    ''' </summary>
    Private Sub DescrizioneRic_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DescrizioneRic.KeyPress

        If (Asc(e.KeyChar) = 27) Then
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            RigheAssistenza.Focus()
        End If

        If Asc(e.KeyChar) = NumColArticolo Then
            If GrigliaArticoli.RowCount > 0 Then
                ' The article code is still taken from CodiceArticolo.Text, not from the
                ' description typed, so the insertion depends on the picker having a current
                ' article.
                If TrovatoArticoloGiaInDocumento(CodiceArticolo.Text, RigaInserimentoArticolo) = False Then
                    If RigheAssistenza.RowCount - 1 = RigaInserimentoArticolo Then
                        RigheAssistenza.Rows.Add(1)
                    End If
                    'inserisco articolo come nuova riga
                    InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                    AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    RigheAssistenza.Focus()
                    RigheAssistenza.CurrentCell = RigheAssistenza(3, RigaInserimentoArticolo)
                    'se è un kit devo comportarmi come il codice rapido
                    If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                        RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.RowCount - 1)
                        RimaniInCodice = True
                    End If
                Else
                    If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheAssistenza.Focus()
                        ' Column 1 rather than 0 is selected here, so after a refused duplicate
                        ' the cursor lands back in the description column of the cleared row.
                        RigheAssistenza.CurrentCell = RigheAssistenza(1, RigaInserimentoArticolo)
                        PulisciRiga(RigaInserimentoArticolo)
                    Else
                        If RigheAssistenza.RowCount - 1 = RigaInserimentoArticolo Then
                            RigheAssistenza.Rows.Add(1)
                        End If
                        'inserisco articolo come nuova riga
                        InserisciArticoloInRiga(CodiceArticolo.Text, RigaInserimentoArticolo, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                        RigheAssistenza.Focus()
                        RigheAssistenza.CurrentCell = RigheAssistenza(3, RigaInserimentoArticolo)
                        'se è un kit devo comportarmi come il codice rapido
                        If TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia") = "ArticoloCompostoKit" Then
                            RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.RowCount - 1)
                            RimaniInCodice = True
                        End If
                    End If
                End If
            End If
        End If
        'annullo tasto acapo
        Dim miocar As Integer
        miocar = Convert.ToInt32(e.KeyChar)
        ' Same key suppression as the code search box: only the NumColArticolo key code is
        ' swallowed.
        e.Handled = miocar = NumColArticolo
    End Sub

    Private Sub CodiceRic_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CodiceRic.KeyUp
        ' The grid is refiltered on every key release, so each character typed or deleted updates
        ' the result list at once.
        CercaInGriglia()
    End Sub

    Private Sub DescrizioneRic_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DescrizioneRic.KeyUp
        CercaInGriglia()
    End Sub

    Private Sub ApriMagazzino_Click(sender As System.Object, e As System.EventArgs) Handles ApriMagazzino.Click
        ' Any open conversion panel is hidden first so that it and the article picker are never
        ' visible together.
        GroupBoxTrasformaIn.Visible = False
        'apro e chiudo il magazzino 
        If GroupBoxArticoli.Visible = True Then
            AbilitaDisabilitaGroupBoxArticoli("Disabilita")
            ApriMagazzino.Text = "Apri Elenco Articoli"
            RigheAssistenza.Focus()
        Else
            ' Before the picker is shown, the article list is reloaded and the current search text
            ' is reapplied, so it opens already filtered to whatever is in the search boxes.
            AggiornaGrigliaArticoli()
            CercaInGriglia()
            AbilitaDisabilitaGroupBoxArticoli("Abilita")
            ApriMagazzino.Text = "Chiudi Elenco Articoli"
            GrigliaArticoli.Focus()
        End If

        'una volta cliccato devo rimuovere per forza la modalità codice....
        CliccatoF4 = False
    End Sub

    Private Sub AggiungiArticolo_Click(sender As Object, e As System.EventArgs) Handles AggiungiArticolo.Click
        ' Any runtime error in the rest of this handler is skipped silently and execution
        ' continues with the next statement; On Error GoTo 0 at the end turns this off.
        On Error Resume Next

        Dim ins As Boolean = False
        If GrigliaArticoli.RowCount = 0 Then
            Exit Sub
        End If

        ' The duplicate check reads column 1 of the picker's current row and passes the last sheet
        ' row as the row to compare against, while the insertion below uses CodiceArticolo.Text.
        If TrovatoArticoloGiaInDocumento(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).Value, RigheAssistenza.RowCount - 1) = False Then
            ins = True
        Else
            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ins = False
            Else
                ins = True
            End If
        End If

        If ins = True Then
            'inserisco articolo come nuova riga
            RigheAssistenza.Rows.Add(1)
            ' Always appends: after Rows.Add the article goes into index RowCount - 2, so the last
            ' row is not written. Example: with 3 rows, adding makes 4 and the article is written
            ' to index 2.
            InserisciArticoloInRiga(CodiceArticolo.Text, RigheAssistenza.RowCount - 2, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
            RigheAssistenza.ClearSelection()
        End If

        On Error GoTo 0
    End Sub

    Private Sub InserisciArticolo_Click(sender As Object, e As System.EventArgs) Handles InserisciArticolo.Click
        'evento esclusivo del bottone al di fuori della griglia
        Dim ins, aggiunto As Boolean

        If GrigliaArticoli.RowCount = 0 Then
            Exit Sub
        End If

        ' Unlike the other paths, the row index passed to the duplicate check is the picker's
        ' current row index, not a sheet row.
        If TrovatoArticoloGiaInDocumento(GrigliaArticoli.Rows(GrigliaArticoli.CurrentRow.Index).Cells(1).Value, GrigliaArticoli.CurrentRow.Index) = False Then
            ins = True
        Else
            If MsgBox("Attenzione, l'articolo è già presente nel documento, inserirlo ugualmente?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ins = False
            Else
                ins = True
            End If
        End If

        If ins = True Then
            ' A negative RigaAttuale is clamped to 0 so that the row indexing below is always
            ' valid.
            If RigaAttuale < 0 Then
                RigaAttuale = 0
            End If
            'aggiungo riga se non presente nella selezione (si può clicare in fondo alla griglia)
            If RigheAssistenza.RowCount - 1 = RigaAttuale Then
                RigheAssistenza.Rows.Add(1)
                If RigaAttuale > 0 Then
                    RigaAttuale = RigaAttuale - 1
                End If
                RigheAssistenza.ClearSelection()
                aggiunto = True
            End If
            ' The target row is highlighted before the confirmation prompt so the user can see
            ' where the article will go.
            RigheAssistenza.Rows(RigaAttuale).Selected = True
            If MsgBox("Inserire l'articolo selezionato nella posizione evidenziata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                ' When the user declines, the row added above is removed with
                ' RemoveAt(RigaAttuale) and the selection is cleared, so the sheet is left with no
                ' highlighted row.
                If aggiunto = True Then
                    RigheAssistenza.Rows.RemoveAt(RigaAttuale)
                End If
                RigheAssistenza.ClearSelection()
                Exit Sub
            End If
            InserisciArticoloInRiga(CodiceArticolo.Text, RigaAttuale, TrovaDatiArticolo(CodiceArticolo.Text, "Tipologia"))
            RigheAssistenza.ClearSelection()
        End If
    End Sub

    Private Sub QtaInserimentoArticoloInGriglia_GotFocus(sender As Object, e As System.EventArgs) Handles QtaInserimentoArticoloInGriglia.GotFocus
        ' Selecting all text on focus lets a new quantity overwrite the old one instead of being
        ' appended to it.
        QtaInserimentoArticoloInGriglia.SelectAll()
    End Sub

    Private Sub QtaInserimentoArticoloInGriglia_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles QtaInserimentoArticoloInGriglia.KeyPress
        ' A typed period (code 46) is replaced with a comma, so the decimal separator is always
        ' entered as a comma whichever key is used.
        If Asc(e.KeyChar) = 46 Then
            e.KeyChar = ","
        End If
        ' The NumColArticolo key code is swallowed here too, so it never reaches the quantity
        ' text.
        If Asc(e.KeyChar) = NumColArticolo Then
            e.Handled = True
        End If
    End Sub

    Private Sub QtaInserimentoArticoloInGriglia_LostFocus(sender As Object, e As System.EventArgs) Handles QtaInserimentoArticoloInGriglia.LostFocus
        ' The text is reformatted to g_DecimaliQta decimals through ConvertiInNumero. Any result
        ' of zero or less is then reset to 1, so "0" or "-2" both become 1 at that precision.
        QtaInserimentoArticoloInGriglia.Text = FormatNumber(ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text), g_DecimaliQta)
        If ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text) <= 0 Then
            QtaInserimentoArticoloInGriglia.Text = FormatNumber(1, g_DecimaliQta)
        End If
        ' The cleaned quantity is saved under a fixed settings key, so it is kept after the form
        ' closes; the saved value is always above zero.
        ScriviVarDouble("F_Documenti_QtaInserimentoArticoloInGriglia", ConvertiInNumero(QtaInserimentoArticoloInGriglia.Text))
    End Sub

#End Region

    ''' <summary>
    ''' Copies the quantity in column 3 into the NumColScarica column for each article row, so the
    ''' amount moved out of stock matches the document quantity.
    ''' </summary>
    Public Sub ControllaCampiMovimentazioneMagazzino()
        'inserisci quantità di scarico uguale a quella del documento
        Dim riga As Integer
        Dim qta As Double
        ' The loop stops at RowCount - 2, skipping the last grid row; only rows whose
        ' NumColArticolo cell equals 1 are changed, and every other row keeps its existing value.
        For riga = 0 To RigheAssistenza.RowCount - 2
            If RigheAssistenza.Rows(riga).Cells(NumColArticolo).Value = 1 Then
                qta = ConvertiInNumero(RigheAssistenza.Rows(riga).Cells(3).Value)
                RigheAssistenza.Rows(riga).Cells(NumColScarica).Value = qta
            End If
        Next
    End Sub

    Public Sub ModificaPrezziRighe()
        'modifica prezzi di tutti gli articoli nelle righe
        'in base al listino selezionato
        'sia vendite che acquisti...

        Dim r As Integer

        ' With one row or fewer there is nothing to reprice and the method returns without asking;
        ' otherwise it runs only after the user confirms.
        If RigheAssistenza.RowCount > 1 Then
            If MsgBox("Modificare i prezzi degli articoli inseriti nela scheda in base al listino selezionato?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            'evito di farlo con zero righe inserite, non ha senso
            Exit Sub
        End If

        ' Each of the following blocks handles one price list name; only the block whose name
        ' matches Listino.Text runs, and any other list name leaves prices and discounts
        ' unchanged.
        For r = 0 To RigheAssistenza.RowCount - 2

            'modifico se è un acquisto -------------------------------------------------------------
            If Listino.Text = "Acquisto" Then
                ' A row is repriced only if its code is not empty, its NumColArticolo cell equals
                ' 1 and the code exists as an article; other rows keep their price.
                If RigheAssistenza.Rows(r).Cells(0).FormattedValue <> "" And RigheAssistenza.Rows(r).Cells(NumColArticolo).Value = 1 Then
                    'se è un codice vado a prendere, altrimentiTolgo quella riga
                    If EsistenzaCodice(RigheAssistenza.Rows(r).Cells(0).FormattedValue, "Articolo") = True Then
                        'inserisco i prezzi acquisto relativi all'articolo codice
                        RigheAssistenza.Rows(r).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(RigheAssistenza.Rows(r).Cells(0).Value, "Acquisto", IvaInclusa.Checked, "Prezzo"), g_DecimaliPrezzo)
                        ' The discount globals are read right after the price lookup, so they hold
                        ' whatever values are present once that call returns; keep this order. A
                        ' discount of 0 is written as an empty cell instead of 0.
                        If g_Sconto1ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(6).Value = g_Sconto1ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(6).Value = ""
                        End If
                        If g_Sconto2ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(7).Value = g_Sconto2ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(7).Value = ""
                        End If
                    End If
                End If
            End If

            'modifico se è vendita1 ------------------------------------------------------------------------------------
            If Listino.Text = "Vendita 1" Then
                If RigheAssistenza.Rows(r).Cells(0).FormattedValue <> "" And RigheAssistenza.Rows(r).Cells(NumColArticolo).Value = 1 Then
                    'se è un codice vado a prendere, altrimenti TOLGO GLI SCONTI
                    If EsistenzaCodice(RigheAssistenza.Rows(r).Cells(0).FormattedValue, "Articolo") = True Then
                        'calcolo ultimo prezzo vendita
                        RigheAssistenza.Rows(r).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(RigheAssistenza.Rows(r).Cells(0).Value, "Vendita 1", IvaInclusa.Checked, "Prezzo"), g_DecimaliPrezzo)
                        If g_Sconto1ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(6).Value = g_Sconto1ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(6).Value = ""
                        End If
                        If g_Sconto2ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(7).Value = g_Sconto2ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(7).Value = ""
                        End If
                    End If
                End If
            End If

            'modifico se è vendita2 ------------------------------------------------------------------------------------
            If Listino.Text = "Vendita 2" Then
                If RigheAssistenza.Rows(r).Cells(0).FormattedValue <> "" And RigheAssistenza.Rows(r).Cells(NumColArticolo).Value = 1 Then
                    'se è un codice vado a prendere, altrimenti TOLGO GLI SCONTI
                    If EsistenzaCodice(RigheAssistenza.Rows(r).Cells(0).FormattedValue, "Articolo") = True Then
                        'calcolo ultimo prezzo vendita
                        RigheAssistenza.Rows(r).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(RigheAssistenza.Rows(r).Cells(0).FormattedValue, "Vendita 2", IvaInclusa.Checked, "Prezzo"), g_DecimaliPrezzo)
                        If g_Sconto1ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(6).Value = g_Sconto1ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(6).Value = ""
                        End If
                        If g_Sconto2ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(7).Value = g_Sconto2ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(7).Value = ""
                        End If
                    End If
                End If
            End If

            'modifico se è vendita3 ------------------------------------------------------------------------------------
            If Listino.Text = "Vendita 3" Then
                If RigheAssistenza.Rows(r).Cells(0).FormattedValue <> "" And RigheAssistenza.Rows(r).Cells(NumColArticolo).Value = 1 Then
                    'se è un codice vado a prendere, altrimenti TOLGO GLI SCONTI
                    If EsistenzaCodice(RigheAssistenza.Rows(r).Cells(0).FormattedValue, "Articolo") = True Then
                        'calcolo ultimo prezzo vendita
                        RigheAssistenza.Rows(r).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(RigheAssistenza.Rows(r).Cells(0).Value, "Vendita 3", IvaInclusa.Checked, "Prezzo"), g_DecimaliPrezzo)
                        If g_Sconto1ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(6).Value = g_Sconto1ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(6).Value = ""
                        End If
                        If g_Sconto2ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(7).Value = g_Sconto2ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(7).Value = ""
                        End If
                    End If
                End If
            End If

            'modifico se è vendita4 ------------------------------------------------------------------------------------
            If Listino.Text = "Vendita 4" Then
                If RigheAssistenza.Rows(r).Cells(0).FormattedValue <> "" And RigheAssistenza.Rows(r).Cells(NumColArticolo).Value = 1 Then
                    'se è un codice vado a prendere, altrimenti TOLGO GLI SCONTI
                    If EsistenzaCodice(RigheAssistenza.Rows(r).Cells(0).FormattedValue, "Articolo") = True Then
                        'calcolo ultimo prezzo vendita
                        RigheAssistenza.Rows(r).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(RigheAssistenza.Rows(r).Cells(0).Value, "Vendita 4", IvaInclusa.Checked, "Prezzo"), g_DecimaliPrezzo)
                        If g_Sconto1ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(6).Value = g_Sconto1ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(6).Value = ""
                        End If
                        If g_Sconto2ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(7).Value = g_Sconto2ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(7).Value = ""
                        End If
                    End If
                End If
            End If

            'modifico se è vendita5 ------------------------------------------------------------------------------------
            If Listino.Text = "Vendita 5" Then
                If RigheAssistenza.Rows(r).Cells(0).FormattedValue <> "" And RigheAssistenza.Rows(r).Cells(NumColArticolo).Value = 1 Then
                    'se è un codice vado a prendere, altrimenti TOLGO GLI SCONTI
                    If EsistenzaCodice(RigheAssistenza.Rows(r).Cells(0).FormattedValue, "Articolo") = True Then
                        'calcolo ultimo prezzo vendita
                        RigheAssistenza.Rows(r).Cells(4).Value = FormatNumber(TrovaPrezzoArticoloDaCodice(RigheAssistenza.Rows(r).Cells(0).Value, "Vendita 5", IvaInclusa.Checked, "Prezzo"), g_DecimaliPrezzo)
                        If g_Sconto1ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(6).Value = g_Sconto1ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(6).Value = ""
                        End If
                        If g_Sconto2ArticoloCercato <> 0 Then
                            RigheAssistenza.Rows(r).Cells(7).Value = g_Sconto2ArticoloCercato
                        Else
                            RigheAssistenza.Rows(r).Cells(7).Value = ""
                        End If
                    End If
                End If
            End If

            'calcolo totale riga
            RigheAssistenza.Rows(r).Cells(9).Value = FormatNumber(TotaleRiga(r), g_DecimaliValuta)
        Next
        ' Document totals are recalculated once, after all row totals have been updated.
        CalcolaTotali()
    End Sub

    Private Sub VisualizzaMagazziniInRighe_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles VisualizzaMagazziniInRighe.MouseUp
        ' The grid layout is recalculated first so the store column's visibility matches the
        ' checkbox before a cell in that column is made current.
        DimensionaGrigliaRighe()
        'se clicco sulla checkbox la porto come cella corrente
        If VisualizzaMagazziniInRighe.Checked = True Then
            RigheAssistenza.Focus()
            ' When the checkbox is on, the cursor goes to the store code column of the first row;
            ' when it is off, it goes back to the code column of the last row.
            RigheAssistenza.CurrentCell = RigheAssistenza(NumColCodiceMagazzino, 0)
        Else
            RigheAssistenza.Focus()
            RigheAssistenza.CurrentCell = RigheAssistenza(0, RigheAssistenza.RowCount - 1)
        End If
    End Sub

    Private Sub Listino_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles Listino.SelectedIndexChanged
        ' The selected list is saved under a key that includes this sheet's code, so each service
        ' sheet keeps its own price list choice.
        ScriviVarString("F_SchedaAssistenza_ListinoInUso" & CodiceSchedaAssistenza.Text, Listino.Text)
        ' The picker is reloaded and refiltered before repricing, so the prices shown in it match
        ' the new list.
        AggiornaGrigliaArticoli()
        CercaInGriglia()
        'prenderevso dalla griglia gratis.. poi aggiorno...
        ModificaPrezziRighe()
    End Sub


End Class
