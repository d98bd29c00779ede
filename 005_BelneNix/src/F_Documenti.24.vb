' Handles keyboard shortcuts on the document form's line grid Righe and keeps each row total and
' the document totals current while the user types. KeyDown first handles the F4 key, which
' depends on the current column: it toggles the article search panel, or strips VAT from a unit
' price. It then handles F12, F11, F7, F8 and F9 for any column: last prices, article card, insert
' row, append row and delete row. ApriUltimiPrezzi exchanges data with F_UltimiPrezziCliente
' through the g_Ultimo* globals, which it resets before the modal dialog and reads after it
' closes. KeyUp recomputes the row total after each key release, and two timers delay edit-ending
' and focus moves to a later tick.
Imports System.Math
Imports System.Windows.Forms.Application

Partial Public Class F_Documenti
    Inherits System.Windows.Forms.Form

    '----------------------------------------------------------------------------------------------------------------------------
    'COSTANTE NECESSARIA PER GESTIRE I DOCUMENTI DUE VOLTE SULLA STESSA COLONNA (IN QUESTO CASO LA COLONNA RIGHE.TOTALE)
    '----------------------------------------------------------------------------------------------------------------------------
    'COSTANTE NECESSARIA PER GESTIRE LA TABELLINA DEGLI ARTICOLI AD INSERIMENTO CHE SI APRE IN PARALLELO ALLA COLONNA ARTICOLI.TOTALE
    '----------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------------------
    ' DICHIARAZIONI PER ARTICOLO NomeColonna.Entrata VALE 1
    '--------------------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------------------------------------------------------

    Sub ApriUltimiPrezzi()

        ' With Resume Next, any failing statement in this routine is skipped and execution
        ' continues with the next one.
        On Error Resume Next
        ChiudiForm(F_UltimiPrezziCliente)
        ' Val of empty or non-numeric text is 0, so the customer code and name are passed to the
        ' dialog only when a customer index is set.
        If Val(IndiceAnagrafica.Text) <> 0 Then
            F_UltimiPrezziCliente.CodiceAnagrafica.Text = Trim$(CodiceAnagrafica.Text)
            F_UltimiPrezziCliente.Anagrafica.Text = Trim$(RagioneSociale.Text)
        End If
        ' Both the article text and the article code on the dialog receive the code from column 0
        ' of the current row.
        F_UltimiPrezziCliente.Articolo.Text = Trim$(Righe.Rows(Righe.CurrentCell.RowIndex).Cells(0).FormattedValue)
        F_UltimiPrezziCliente.CodiceArticolo.Text = Trim$(Righe.Rows(Righe.CurrentCell.RowIndex).Cells(0).FormattedValue)
        ' The globals are reset before the dialog opens. If g_UltimoPrezzoArticolo is still 0
        ' after it closes, no price was picked and the row is left as it was.
        g_UltimoPrezzoArticolo = 0
        g_UltimoScontoTEXTArticolo = ""
        g_UltimoSconto1PrezzoArticolo = 0
        g_UltimoSconto2PrezzoArticolo = 0
        g_UltimoTipoPrezzoArticolo = ""
        ' The dialog grid is filled before ShowDialog. ShowDialog blocks, so everything after it
        ' runs only once the dialog has closed.
        F_UltimiPrezziCliente.InserisciRigheInGriglia()
        F_UltimiPrezziCliente.ShowDialog()
        F_UltimiPrezziCliente.Griglia.Focus()

        If g_UltimoPrezzoArticolo <> 0 Then
            ' An empty price type or "Imponibile" means the picked price excludes VAT. On a
            ' VAT-inclusive document, AggiungiIva adds the VAT of the row's code in column 9.
            ' Without a VAT code the price is stored as it is.
            If g_UltimoTipoPrezzoArticolo = "" Or g_UltimoTipoPrezzoArticolo = "Imponibile" Then
                ' Controllo co.iva negli Altri Dati.
                If IvaInclusa.Checked = False Then
                    ' FormatNumber rounds the price to g_DecimaliPrezzo decimals before it is
                    ' written into the unit price column 4.
                    Righe.Rows(Righe.CurrentCell.RowIndex).Cells(4).Value = FormatNumber(g_UltimoPrezzoArticolo, g_DecimaliPrezzo)
                Else
                    If Righe.Rows(Righe.CurrentCell.RowIndex).Cells(9).FormattedValue <> "" Then
                        Righe.Rows(Righe.CurrentCell.RowIndex).Cells(4).Value = FormatNumber(AggiungiIva(g_UltimoPrezzoArticolo, Righe.Rows(Righe.CurrentCell.RowIndex).Cells(9).FormattedValue), g_DecimaliPrezzo)
                    Else
                        Righe.Rows(Righe.CurrentCell.RowIndex).Cells(4).Value = FormatNumber(g_UltimoPrezzoArticolo, g_DecimaliPrezzo)
                    End If
                End If
            Else
                ' Controllo co.iva negli Altri Dati.
                If IvaInclusa.Checked Then
                    Righe.Rows(Righe.CurrentCell.RowIndex).Cells(4).Value = FormatNumber(g_UltimoPrezzoArticolo, g_DecimaliPrezzo)
                Else
                    If Righe.Rows(Righe.CurrentCell.RowIndex).Cells(9).FormattedValue <> "" Then
                        Righe.Rows(Righe.CurrentCell.RowIndex).Cells(4).Value = FormatNumber(SottraiIva(g_UltimoPrezzoArticolo, Righe.Rows(Righe.CurrentCell.RowIndex).Cells(9).FormattedValue), g_DecimaliPrezzo)
                    Else
                        Righe.Rows(Righe.CurrentCell.RowIndex).Cells(4).Value = FormatNumber(g_UltimoPrezzoArticolo, g_DecimaliPrezzo)
                    End If
                End If
            End If
            ' A picked discount text goes into column 6 after PulisciStringaCampoScontoTEXT,
            ' column 7 takes g_UltimoSconto1PrezzoArticolo and column 8 is emptied.
            If g_UltimoScontoTEXTArticolo <> "" Then
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(6).Value = PulisciStringaCampoScontoTEXT(g_UltimoScontoTEXTArticolo)
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(7).Value = g_UltimoSconto1PrezzoArticolo
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(8).Value = ""
            Else
                ' Without a discount text, all three discount columns are cleared so that no
                ' earlier discount stays applied to the new price.
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(6).Value = ""
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(7).Value = ""
                Righe.Rows(Righe.CurrentCell.RowIndex).Cells(8).Value = ""
            End If
            ' The row total and the document totals are recomputed only when a price was actually
            ' picked.
            Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
            CalcolaTotali()
        End If
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Column-specific F4 handling runs first. The function-key blocks that follow apply whatever
    ''' column is current.
    ''' </summary>
    Private Sub F_Documenti_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim prezzo As Double
        Dim aliquota As Double
        Dim riga As Integer
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If Righe.CurrentCell Is Nothing Then Exit Sub
        Select Case Righe.CurrentCell.ColumnIndex
            Case 0
                ' F4 toggles the article panel. When opening it, the code records which column
                ' opened it (ChiApreArticoli) and which row receives the article
                ' (RigaInserimentoArticolo). It then refreshes and filters the article grid and
                ' preloads CodiceRic with the cell's code, caret at the end so typing continues
                ' the text.
                If e.KeyCode = Keys.F4 Then
                    If GroupBoxArticoli.Visible = True Then
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    Else
                        CliccatoF4 = True
                        ' CliccatoF4TMP is copied only on this code-column path; the description
                        ' path below sets CliccatoF4 alone.
                        CliccatoF4TMP = CliccatoF4
                        ChiApreArticoli = "Codice"
                        RigaInserimentoArticolo = Righe.CurrentCell.RowIndex
                        AggiornaGrigliaArticoli()
                        CercaInGriglia()
                        AbilitaDisabilitaGroupBoxArticoli("Abilita")
                        CodiceRic.Focus()
                        CodiceRic.Text = Righe.Rows(Righe.CurrentCell.RowIndex).Cells(0).Value
                        CodiceRic.SelectionStart = Len(CodiceRic.Text)
                    End If
                End If
            Case 1  'DESCRIZIONE
                If e.KeyCode = Keys.F4 Then
                    If GroupBoxArticoli.Visible = True Then
                        AbilitaDisabilitaGroupBoxArticoli("Disabilita")
                    Else
                        CliccatoF4 = True
                        ' Same toggle as the code column, but the search starts from the
                        ' description text of column 1 and focus goes to DescrizioneRic.
                        ChiApreArticoli = "Descrizione"
                        RigaInserimentoArticolo = Righe.CurrentCell.RowIndex
                        AggiornaGrigliaArticoli()
                        CercaInGriglia()
                        AbilitaDisabilitaGroupBoxArticoli("Abilita")
                        DescrizioneRic.Focus()
                        DescrizioneRic.Text = Righe.Rows(Righe.CurrentRow.Index).Cells(1).Value
                        DescrizioneRic.SelectionStart = Len(DescrizioneRic.Text)
                    End If
                End If
            Case 4 'COLONNA PREZZO UNITARIO
                ''''''''
                'SCORPORA IVA 04/06/2007
                ''''''''
                If e.KeyCode = Keys.F4 Then
                    ' VAT is stripped only when the document is not VAT-inclusive. The code needs
                    ' a non-zero price read from the text being edited (GetEditedFormattedValue)
                    ' and a VAT code in column 9.
                    If IvaInclusa.Checked = False Then
                        If ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(4).GetEditedFormattedValue(Righe.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange)) <> 0 And Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value <> "" Then
                            ' The multiplier is 1 plus the rate as a fraction. For example, a rate
                            ' of 22 gives 1.22, so a typed price of 122 becomes 122 / 1.22 =
                            ' 100.00 with two document decimals.
                            aliquota = 1 + (TrovaValoreCodiceIva(Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value) / 100)
                            riga = Righe.CurrentRow.Index
                            prezzo = ConvertiInNumero(Righe.Rows(riga).Cells(4).GetEditedFormattedValue(Righe.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                            Righe.CurrentCell = Righe(NumColPrezzoTotale, riga)
                            Righe.Rows(riga).Cells(4).Value = FormatNumber(prezzo / aliquota, DecimaliPrezzoDocumento)
                            Righe.Rows(riga).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(riga), g_DecimaliValuta)
                            CalcolaTotali()
                            Righe.Focus()
                            Righe.CurrentCell = Righe(4, riga)
                        Else
                            MsgBox("Per poter scorporare l'iva devono essere correttamente valorizzati i campi Prezzo e Cod. Iva", MsgBoxStyle.Information)
                        End If
                    End If
                End If
        End Select

        ' F12 needs a non-empty code in column 0 and a NumColArticolo value of 1. Reassigning the
        ' current cell afterwards puts the grid back on the same cell once the modal dialog has
        ' closed.
        If e.KeyCode = Keys.F12 And Trim(Righe.Rows(Righe.CurrentCell.RowIndex).Cells(0).FormattedValue) <> "" And Val(Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColArticolo).Value) = 1 Then
            ApriUltimiPrezzi()
            Righe.Focus()
            Righe.CurrentCell = Righe(Righe.CurrentCell.ColumnIndex, Righe.CurrentCell.RowIndex)
        End If
        ' The row and column are stored so the article card can refer back to where it was opened.
        ' Show is non-modal, so this handler returns immediately. This check compares the
        ' NumColArticolo value with 1 directly instead of through Val.
        If e.KeyCode = Keys.F11 Then
            If Trim(Righe.Rows(Righe.CurrentCell.RowIndex).Cells(0).FormattedValue) <> "" Then
                If Righe.Rows(Righe.CurrentCell.RowIndex).Cells(NumColArticolo).Value = 1 Then
                    ApertaSchedaArticoloDaRigheConF11Riga = Righe.CurrentCell.RowIndex
                    ApertaSchedaArticoloDaRigheConF11Colonna = Righe.CurrentCell.ColumnIndex
                    g_AperturaConInvio = True
                    g_CodiceArticolo = Trim$(Righe.Rows(Righe.CurrentCell.RowIndex).Cells(0).FormattedValue)
                    ChiudiForm(F_SchedaArticolo)
                    F_SchedaArticolo.Show()
                End If
            End If
        End If
        ' With a single row, insertion is refused. Otherwise row RigaAttuale is highlighted during
        ' the confirmation question. RiallineaNumeriRiga runs before Rows.Insert, and the new row
        ' takes index RigaAttuale, pushing the existing row down.
        If e.KeyCode = Keys.F7 Then
            Select Case Righe.RowCount
                Case 1
                    MsgBox("Attenzione, impossibile inserire righe!", MsgBoxStyle.Critical)
                    Exit Sub
                Case Else
                    Righe.Rows(RigaAttuale).Selected = True
                    If MsgBox("Attenzione, inserire una riga nella posizione selezionata?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        RiallineaNumeriRiga("Inserimento", RigaAttuale)
                        Righe.Rows.Insert(RigaAttuale, 1)
                        ColoraPulsanteAltriDati()
                        Righe.ClearSelection()
                        Righe.CurrentCell = Righe(0, RigaAttuale - 1)
                    Else
                        Righe.ClearSelection()
                    End If
                    ' Modificato is set to True whichever answer was given to the insertion
                    ' question.
                    Modificato = True
            End Select
        End If

        If e.KeyCode = Keys.F8 Then
            ' F8 appends one empty row and moves to its code cell. With more than two rows,
            ' scrolling shows the last two: with 10 rows the first displayed index becomes 8.
            Righe.Rows.Add(1)
            Righe.ClearSelection()
            Righe.CurrentCell = Righe(0, Righe.RowCount - 1)
            If Righe.RowCount > 2 Then Righe.FirstDisplayedScrollingRowIndex = Righe.RowCount - 2
            Modificato = True
        End If

        ' Deletion needs a confirmation, a valid RigaAttuale and more than one row, and the last
        ' row of the grid is never removed. The linked Altri Dati rows are deleted and rows
        ' renumbered while the row still sits at index RigaAttuale, before RemoveAt shifts the
        ' following rows up.
        If e.KeyCode = Keys.F9 Then
            If Righe.RowCount > 0 Then
                Righe.Rows(RigaAttuale).Selected = True
                If MsgBox("Attenzione, cancellare la riga?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    If RigaAttuale >= 0 And Righe.RowCount > 1 Then
                        If RigaAttuale <> Righe.RowCount - 1 Then
                            CancellaRigheCorrispondentiAltriDati(RigaAttuale)
                            RiallineaNumeriRiga("Cancellazione", RigaAttuale)
                            Righe.Rows.RemoveAt(RigaAttuale)
                            ColoraPulsanteAltriDati()
                            Righe.ClearSelection()
                        Else
                            MsgBox("Attenzione impossibile cancellare l'ultima riga!", MsgBoxStyle.Critical)
                            Righe.ClearSelection()
                        End If
                    End If
                    ' Totals are recomputed and Modificato is set on every Yes answer, even when
                    ' the deletion was refused.
                    CalcolaTotali()
                    Modificato = True
                Else
                    Righe.ClearSelection()
                End If
            End If
            Righe.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' On each key release, the edited text of quantity, price and the second and third discounts
    ''' is converted with ConvertiInNumero and stored as the cell Value, so the row total follows
    ''' the typing live. Resume Next skips errors such as a missing current cell or CDbl of an empty
    ''' total.
    ''' </summary>
    Private Sub F_Documenti_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next
        Select Case Righe.CurrentCell.ColumnIndex
            Case 3  'Quantita
                Righe.Rows(Righe.CurrentRow.Index).Cells(3).Value = ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(3).GetEditedFormattedValue(Righe.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
                ' A zero total is shown as an empty cell instead of 0.
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                End If
                ' Document totals are recomputed only when the row has a VAT code in column 9.
                If Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value <> "" Then CalcolaTotali()
            Case 4  'PrezzoUnitario
                Righe.Rows(Righe.CurrentRow.Index).Cells(4).Value = ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(4).GetEditedFormattedValue(Righe.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                End If
                If Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value <> "" Then CalcolaTotali()
            ' Column 6 holds a discount text, as written by ApriUltimiPrezzi, so it is not
            ' converted to a number here. Only the total is refreshed.
            Case 6  'Sconto1
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                End If
                If Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value <> "" Then CalcolaTotali()
            Case 7  'Sconto2
                Righe.Rows(Righe.CurrentRow.Index).Cells(7).Value = ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(7).GetEditedFormattedValue(Righe.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                End If
                If Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value <> "" Then CalcolaTotali()
            Case 8  'Sconto3
                Righe.Rows(Righe.CurrentRow.Index).Cells(8).Value = ConvertiInNumero(Righe.Rows(Righe.CurrentRow.Index).Cells(8).GetEditedFormattedValue(Righe.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange))
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                End If
                If Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value <> "" Then CalcolaTotali()
            ' The VAT code is copied from the edit text as it is. CalcolaTotali runs
            ' unconditionally, since changing the code alters the totals even when it is cleared.
            Case 9  'TipoIva
                Righe.Rows(Righe.CurrentRow.Index).Cells(9).Value = Righe.Rows(Righe.CurrentRow.Index).Cells(9).GetEditedFormattedValue(Righe.CurrentRow.Index, DataGridViewDataErrorContexts.CurrentCellChange)
                Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = FormatNumber(TotaleRiga(Righe.CurrentRow.Index), g_DecimaliValuta)
                If CDbl(Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value) = 0 Then
                    Righe.Rows(Righe.CurrentRow.Index).Cells(NumColPrezzoTotale).Value = ""
                End If
                CalcolaTotali()
        End Select
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' This fires once per Start: it ends the grid edit on a later tick, outside the event that
    ''' started the timer, and then stops itself.
    ''' </summary>
    Private Sub TimerColonnaDescrizione_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerColonnaDescrizione.Tick
        Righe.EndEdit()
        TimerColonnaDescrizione.Stop()
    End Sub

    ''' <summary>
    ''' This is a one-shot delayed move. Normally it goes to the quantity column 3 of the current
    ''' row. When RimaniInCodice is set, it clears the row with PulisciRiga, returns to the code
    ''' column 0 and resets the flag for the next use.
    ''' </summary>
    Private Sub TimerColonnaQta_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerColonnaQta.Tick
        If Not RimaniInCodice Then
            Righe.Focus()
            Righe.CurrentCell = Righe(3, Righe.CurrentRow.Index)
        Else
            Righe.Focus()
            PulisciRiga(Righe.CurrentRow.Index)
            Righe.CurrentCell = Righe(0, Righe.CurrentRow.Index)
            RimaniInCodice = False
        End If
        TimerColonnaQta.Stop()
    End Sub


End Class
