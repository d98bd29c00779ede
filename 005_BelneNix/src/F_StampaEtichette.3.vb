' Builds and edits a grid of articles for label printing, and counts how many catalogue articles
' match the form's filters. A code typed in column 2 is looked up first as an article code, then
' as an additional code. A matching article fills the row and bumps the running label total. The
' total lives in NumeroEtichetteDaStampareTMP and every add, quantity edit and delete adjusts it
' by a difference. CellEnter records the old cell value in ValoreCellaRighe so CellEndEdit can
' compare against it. The filter controls all recount through ValorizzaLabelArticoliSelezionati.
Imports MySql.Data.MySqlClient

Partial Public Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks in the in-memory TabellaArticoli copy for an article whose CodiciAggiuntivi holds the
    ''' code between pipes, and returns the first match's Codice or "" when none matches. For
    ''' example "|8001|8002|" matches 8002, while 800 does not match because the pipes anchor the
    ''' whole code.
    ''' </summary>
    Public Function EsistenzaCodiceCodiceABarre(ByVal CodiceArticolo As String) As String
        Dim RigheArticoli() As DataRow
        Dim Riga As DataRow
        Dim CodiceArticoloATR As String = ""
        ' The code is escaped for a DataTable LIKE expression before being wrapped in %|...|%, so
        ' characters such as quotes or brackets typed by the user cannot break the filter syntax.
        RigheArticoli = DataSetGenericoDiAppoggio.Tables("TabellaArticoli").Select("CodiciAggiuntivi like '%|" & ConvertiInStringaPerLikeSuDataSet(CodiceArticolo) & "|%'")
        If RigheArticoli.Count > 0 Then
            For Each Riga In RigheArticoli
                CodiceArticoloATR = Riga("Codice")
                Exit For
            Next
        Else
            CodiceArticoloATR = ""
        End If
        Return CodiceArticoloATR
    End Function

    ''' <summary>
    ''' Fills grid row Riga from the active article with this Codice and returns True, or returns
    ''' False when no active article has that code. Because of On Error Resume Next, any failing
    ''' statement is skipped and the rest still runs.
    ''' </summary>
    Public Function InserisciArticoloInRiga(ByVal Codice As String, ByVal Riga As Integer, ByVal Tipologia As String) As Boolean
        On Error Resume Next
        Dim CmdCodInt As New MySqlCommand
        Dim PrezzoCalcolato As Double
        Dim DatiTabellaArticoli As MySqlDataReader
        Dim Sconto1 As Double
        Dim Sconto2 As Double

        g_Comando = "Select * from TabellaArticoli where Codice = @Codice and ArticoloAttivo = 1"
        CmdCodInt.CommandText = g_Comando
        CmdCodInt.Parameters.AddWithValue("@Codice", Codice)
        CmdCodInt.Connection = ConnessioneDB
        DatiTabellaArticoli = CmdCodInt.ExecuteReader()

        ' Must run before the discount columns are read, since their names come from
        ' NomeCampoDBSconto1 and NomeCampoDBSconto2.
        ValorizzaNomiCampiScontoDB()

        If DatiTabellaArticoli.HasRows = True Then
            InserisciArticoloInRiga = True
            DatiTabellaArticoli.Read()

            ' Column 0 gets the record index, which the barcode button later uses to save a
            ' generated barcode. Columns 1 and 2 both get the code, so the editable column 2 is
            ' overwritten with the canonical code even when a barcode was typed.
            GrigliaStampaEtichette.Rows(Riga).Cells(0).Value = DatiTabellaArticoli("Indice")
            GrigliaStampaEtichette.Rows(Riga).Cells(1).Value = DatiTabellaArticoli("Codice")
            GrigliaStampaEtichette.Rows(Riga).Cells(2).Value = DatiTabellaArticoli("Codice")
            GrigliaStampaEtichette.Rows(Riga).Cells(3).Value = DatiTabellaArticoli("Descrizione")

            ' A null discount counts as 0 so that CalcolaSconto still receives two numbers.
            If IsDBNull(DatiTabellaArticoli(NomeCampoDBSconto1)) = False Then
                Sconto1 = DatiTabellaArticoli(NomeCampoDBSconto1)
            Else
                Sconto1 = 0
            End If
            If IsDBNull(DatiTabellaArticoli(NomeCampoDBSconto2)) = False Then
                Sconto2 = DatiTabellaArticoli(NomeCampoDBSconto2)
            Else
                Sconto2 = 0
            End If

            ' The price column is chosen from the selected list name. When that price is null,
            ' column 5 keeps whatever it already held.
            If IsDBNull(DatiTabellaArticoli(ConvertiNomeListinoInCampoDatabase(Listino.Text))) = False Then
                PrezzoCalcolato = CalcolaSconto(DatiTabellaArticoli(ConvertiNomeListinoInCampoDatabase(Listino.Text)), Sconto1, Sconto2)
                GrigliaStampaEtichette.Rows(Riga).Cells(5).Value = FormatNumber(PrezzoCalcolato, g_DecimaliPrezzo)
            End If

            ' Free text from the form is copied to the row only when it is not blank, so a blank
            ' box never clears existing text.
            If Trim(TestoLibero.Text) <> "" Then
                GrigliaStampaEtichette.Rows(Riga).Cells(4).Value = TestoLibero.Text
            End If
            ' A new row always starts at quantity 1, which is why the label total below grows by
            ' exactly 1.
            GrigliaStampaEtichette.Rows(Riga).Cells(6).Value = "1"

            ' When CellEndEdit resolved a typed barcode to this article, that barcode is shown.
            ' Otherwise the article's own barcode is looked up.
            If BarCodeInseritoETrovatoInArticolo <> "" Then
                GrigliaStampaEtichette.Rows(Riga).Cells(7).Value = BarCodeInseritoETrovatoInArticolo
            Else
                GrigliaStampaEtichette.Rows(Riga).Cells(7).Value = TrovaCodiceABarreArticolo(DatiTabellaArticoli("Codice"))
            End If

            NumeroEtichetteDaStampareTMP = NumeroEtichetteDaStampareTMP + 1
            LabelEtichetteDaStampare.Text = NumeroEtichetteDaStampareTMP & " Etichette da stampare"
        Else
            InserisciArticoloInRiga = False
        End If

        DatiTabellaArticoli.Close()
        On Error GoTo 0
    End Function

    ''' <summary>
    ''' Validates and normalises the cell just edited. Posizione holds the maximum text length per
    ''' column: 30 for the code, 2 for the quantity and 10 for the price. The shared truncation step
    ''' at the end applies it.
    ''' </summary>
    Private Sub GrigliaStampaEtichette_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaStampaEtichette.CellEndEdit
        Dim Posizione As Integer = 0
        Dim RisultatoCodice As String
        Dim Quantita As Integer
        RisultatoCodice = ""
        ' Cleared on every edit so that a barcode found earlier cannot leak into a later row.
        BarCodeInseritoETrovatoInArticolo = ""
        On Error Resume Next
        If e.ColumnIndex = 2 Then
            Posizione = 30
            If GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(2).Value <> "" Then
                ' Lookup runs only when the text differs from the value captured in CellEnter, or
                ' when CellaModificata forces it. Re-confirming the same code therefore does not
                ' add the row or its label again.
                If ValoreCellaRighe <> GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(2).FormattedValue Or CellaModificata = True Then
                    If InserisciArticoloInRiga(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value, GrigliaStampaEtichette.CurrentRow.Index, TrovaDatiArticolo(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia")) = False Then
                        ' Second attempt: treat the typed text as an additional code. On a match,
                        ' the typed text is kept in BarCodeInseritoETrovatoInArticolo before the
                        ' cell is replaced with the article code. That order lets the second
                        ' InserisciArticoloInRiga call show the typed barcode in column 7.
                        RisultatoCodice = EsistenzaCodiceCodiceABarre(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(2).Value)
                        If RisultatoCodice <> "" Then
                            BarCodeInseritoETrovatoInArticolo = GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(2).Value
                            GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(2).Value = RisultatoCodice
                            InserisciArticoloInRiga(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value, GrigliaStampaEtichette.CurrentRow.Index, TrovaDatiArticolo(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value, "Tipologia"))
                        Else
                            BarCodeInseritoETrovatoInArticolo = ""
                        End If
                    End If
                End If
            End If
        End If
        On Error GoTo 0
        ' Quantity column. The value is reformatted as a whole number and blanked when it is zero
        ' or negative, then the label total is shifted by the difference from the value on entry.
        If e.ColumnIndex = 6 Then
            GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value), 0)
            If ConvertiInNumeroPerDB(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue) <= 0 Then
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
            Posizione = 2
            ' Only the first two characters are read, matching the 2-character truncation below.
            ' Typing 150 is counted as 15 and also stored as 15.
            Quantita = ConvertiInNumero(Mid(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(6).FormattedValue, 1, 2))
            ' Worked case: a row entered at 1 and changed to 5 adds 4 to the total. Changing it to
            ' 0 blanks the cell, so Quantita is 0 and 1 is subtracted.
            If ConvertiInNumero(ValoreCellaRighe) <> Quantita Then
                If ConvertiInNumero(ValoreCellaRighe) < Quantita Then
                    NumeroEtichetteDaStampareTMP = NumeroEtichetteDaStampareTMP + (Quantita - ConvertiInNumero(ValoreCellaRighe))
                Else
                    NumeroEtichetteDaStampareTMP = NumeroEtichetteDaStampareTMP - (ConvertiInNumero(ValoreCellaRighe) - Quantita)
                End If
                LabelEtichetteDaStampare.Text = NumeroEtichetteDaStampareTMP & " Etichette da stampare"
            End If
        End If
        ' Price column, formatted with the configured price decimals. A zero price is shown as an
        ' empty cell.
        If e.ColumnIndex = 5 Then
            GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = FormatNumber(ConvertiInNumero(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value), g_DecimaliPrezzo)
            If ConvertiInNumeroPerDB(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value) = 0 Then
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = ""
            End If
            Posizione = 10
        End If
        On Error Resume Next
        ' Truncates the formatted text to Posizione characters. A value exactly that long is
        ' rewritten unchanged.
        If Posizione <> 0 Then
            If GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue.Length >= Posizione Then
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = Mid(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue, 1, Posizione)
            End If
        End If
        On Error GoTo 0
        ' Pairs with CellEnter, which turns KeyPreview on while a cell is active.
        KeyPreview = False
    End Sub

    Private Sub GrigliaStampaEtichette_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaStampaEtichette.MouseLeave
        If Me.Cursor <> Cursors.WaitCursor Then Me.Cursor = Cursors.Default
    End Sub

    Private Sub GrigliaStampaEtichette_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaStampaEtichette.CellMouseLeave
        If Me.Cursor <> Cursors.WaitCursor Then Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Columns 2 to 7 show a text cursor because they are typed into. Columns 8 and 9 show a hand
    ''' because Click treats them as buttons.
    ''' </summary>
    Private Sub GrigliaStampaEtichette_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles GrigliaStampaEtichette.CellMouseMove
        Select Case e.ColumnIndex
            Case 2, 3, 4, 5, 6, 7
                Me.Cursor = Cursors.IBeam
            Case 8, 9
                Me.Cursor = Cursors.Hand
            Case Else
                If Me.Cursor <> Cursors.Default Then Me.Cursor = Cursors.Default
        End Select
    End Sub

    ''' <summary>
    ''' Acts as a button handler for column 8 (delete row) and column 9 (generate barcode). Both
    ''' checks exclude the last grid row, which is the empty row for new entries.
    ''' </summary>
    Private Sub GrigliaStampaEtichette_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigliaStampaEtichette.Click
        Dim RispostaBarCode As String
        Dim NumeroCarrello As String

        Select Case GrigliaStampaEtichette.CurrentCellAddress.X
            Case 8 ' Cancella articolo
                ' Stops LostFocus from clearing the selection while the confirmation box takes
                ' focus, so the row to delete stays highlighted. It is reset at the end of this
                ' handler.
                NonEffettuareLostFocusGriglia = True
                If GrigliaStampaEtichette.RowCount > 1 And GrigliaStampaEtichette.CurrentRow.Index <> GrigliaStampaEtichette.RowCount - 1 Then
                    GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Selected = True
                    If MsgBox("Cancellare l'articolo selezionato?", vbQuestion + vbYesNo) = vbYes Then
                        ' The row's quantity is subtracted from the label total before the row is
                        ' removed, while its cell can still be read.
                        NumeroEtichetteDaStampareTMP = NumeroEtichetteDaStampareTMP - ConvertiInNumero(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(6).FormattedValue)
                        LabelEtichetteDaStampare.Text = NumeroEtichetteDaStampareTMP & " Etichette da stampare"
                        GrigliaStampaEtichette.Rows.RemoveAt(GrigliaStampaEtichette.CurrentRow.Index)
                    End If
                    GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Selected = False
                Else
                    GrigliaStampaEtichette.ClearSelection()
                End If
        End Select
        Select Case GrigliaStampaEtichette.CurrentCellAddress.X
            Case 9 ' Fai Barcode
                ' A barcode is generated only for a real row whose column 7 is empty. Clicking a
                ' row that already has one shows a warning instead.
                If GrigliaStampaEtichette.RowCount > 1 And GrigliaStampaEtichette.CurrentRow.Index <> GrigliaStampaEtichette.RowCount - 1 And Trim(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(7).FormattedValue) = "" Then
                    NumeroCarrello = Trim(InputBox("Parte fissa barcode (max 7)", "Parte Fissa"))
                    ' The fixed prefix is capped at 7 characters. CreaBarcodeEAN13Random receives
                    ' this trimmed prefix.
                    If NumeroCarrello.Length > 7 Then
                        NumeroCarrello = Mid(NumeroCarrello, 1, 7)
                    End If
                    RispostaBarCode = CreaBarcodeEAN13Random(Trim(NumeroCarrello))
                    ' The barcode is saved against the article only when the row carries a
                    ' positive record index from column 0. It is always shown in column 7 either
                    ' way.
                    If Val(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(0).FormattedValue) > 0 Then
                        AssociaBarcodeAdArticolo(Val(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(0).FormattedValue), GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(1).FormattedValue, RispostaBarCode)
                    End If
                    GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(7).Value = RispostaBarCode
                ElseIf Trim(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(7).FormattedValue) <> "" Then
                    MsgBox("Barcode già presente!", MsgBoxStyle.Critical)
                End If
        End Select
        GrigliaStampaEtichette.ClearSelection()
        NonEffettuareLostFocusGriglia = False
    End Sub

    ''' <summary>
    ''' Puts the delete button image into column 8 of the last row. Errors are ignored, which covers
    ''' the event firing before the grid has rows.
    ''' </summary>
    Private Sub GrigliaStampaEtichette_RowsAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsAddedEventArgs) Handles GrigliaStampaEtichette.RowsAdded
        On Error Resume Next
        GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.RowCount - 1).Cells(8).Value = PulsantePerImmagine.Image
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Records the state that CellEndEdit compares against: the current row, a cleared modification
    ''' flag, and the value on entry. Column 8 is skipped because it holds an image, not text.
    ''' </summary>
    Private Sub GrigliaStampaEtichette_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GrigliaStampaEtichette.CellEnter
        KeyPreview = True
        RigaAttuale = GrigliaStampaEtichette.CurrentCell.RowIndex
        CellaModificata = False
        If e.ColumnIndex <> 8 Then
            ValoreCellaRighe = GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue
        End If
        If e.ColumnIndex = 6 Then
            ' An existing row with no valid quantity is given 1 on entry. ValoreCellaRighe was
            ' captured before this, so the old value counts as 0 and CellEndEdit then adds 1 to
            ' the total.
            If ConvertiInNumero(GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).FormattedValue) <= 0 And GrigliaStampaEtichette.CurrentRow.Index <> GrigliaStampaEtichette.RowCount - 1 Then
                GrigliaStampaEtichette.Rows(GrigliaStampaEtichette.CurrentRow.Index).Cells(e.ColumnIndex).Value = "1"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The flag set by the delete-button click keeps the selection while its message box is open.
    ''' </summary>
    Private Sub GrigliaStampaEtichette_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrigliaStampaEtichette.LostFocus
        If NonEffettuareLostFocusGriglia = False Then
            GrigliaStampaEtichette.ClearSelection()
        End If
    End Sub

    Private Sub AbilitaArticoliConQtaMaggioreDi_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AbilitaArticoliConQtaMaggioreDi.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub


    Private Sub ArticoliConQtaMaggioreDi_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArticoliConQtaMaggioreDi.GotFocus
        ArticoliConQtaMaggioreDi.SelectAll()
    End Sub

    ''' <summary>
    ''' Replaces key code 46 with 44, turning a typed period into a comma so decimals are entered
    ''' with a comma whichever key is used.
    ''' </summary>
    Private Sub ArticoliConQtaMaggioreDi_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ArticoliConQtaMaggioreDi.KeyPress
        Dim KeyAscii As Short = CShort(Asc(e.KeyChar))

        If KeyAscii = 46 Then
            e.KeyChar = ChrW(44)
        End If
    End Sub

    Private Sub ArticoliConQtaMaggioreDi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ArticoliConQtaMaggioreDi.KeyUp
        ValorizzaLabelArticoliSelezionati()
    End Sub

    ''' <summary>
    ''' Reformats the threshold with the configured quantity decimals. Text that is not a number
    ''' becomes 0 via ConvertiInNumero.
    ''' </summary>
    Private Sub ArticoliConQtaMaggioreDi_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArticoliConQtaMaggioreDi.LostFocus
        ArticoliConQtaMaggioreDi.Text = FormatNumber(ConvertiInNumero(ArticoliConQtaMaggioreDi.Text), g_DecimaliQta)
    End Sub

    ''' <summary>
    ''' Counts active articles that pass every filter on the form and shows the count in
    ''' LabelArticoliSelezionati. Each filter adds one AND clause, so an empty or zero filter simply
    ''' adds nothing. The "Tutti" radio still limits results to the two article types.
    ''' </summary>
    Public Sub ValorizzaLabelArticoliSelezionati()
        Dim CmdSQL As New MySqlCommand()
        Dim DatiTabellaArticoli As MySqlDataReader
        Dim StringaDiSelezione As String

        StringaDiSelezione = "Select count(*) as SommaDiRecord From TabellaArticoli WHERE ArticoloAttivo = 1 "
        If Tutti.Checked = True Then
            StringaDiSelezione = StringaDiSelezione & " and (Tipologia = 'Articolo' or Tipologia = 'ArticoloCompostoProduzione') "
        End If
        If SoloArticoli.Checked = True Then
            StringaDiSelezione = StringaDiSelezione & " and Tipologia = 'Articolo' "
        End If
        If SoloArticoliComposti.Checked = True Then
            StringaDiSelezione = StringaDiSelezione & " and Tipologia = 'ArticoloCompostoProduzione' "
        End If
        ' In prefix mode the first N characters of the column must equal the text, where N is the
        ' text length. Code AB therefore matches AB123 but not XAB. Otherwise the text may appear
        ' anywhere in the column through LIKE %text%.
        If CercaIniziali.Checked = True Then
            If Codice.Text <> "" Then
                StringaDiSelezione = StringaDiSelezione & " and left(Codice, " & Len(Codice.Text) & ") = @Codice "
                CmdSQL.Parameters.AddWithValue("@Codice", Codice.Text)
            End If
            If Descrizione.Text <> "" Then
                StringaDiSelezione = StringaDiSelezione & " and left(Descrizione255, " & Len(Descrizione.Text) & ") = @Descrizione "
                CmdSQL.Parameters.AddWithValue("@Descrizione", Descrizione.Text)
            End If
        Else
            If Codice.Text <> "" Then
                StringaDiSelezione = StringaDiSelezione & " and Codice like @Codice "
                CmdSQL.Parameters.AddWithValue("@Codice", "%" & Codice.Text & "%")
            End If
            If Descrizione.Text <> "" Then
                StringaDiSelezione = StringaDiSelezione & " and Descrizione255 like @Descrizione "
                CmdSQL.Parameters.AddWithValue("@Descrizione", "%" & Descrizione.Text & "%")
            End If
        End If
        ' A bound of 0 means no bound. Str formats the number with a period as decimal separator
        ' whatever the regional settings, as SQL needs. The price column follows the selected
        ' list.
        If ConvertiInNumero(PrezzoDa.Text) <> 0 Then
            StringaDiSelezione = StringaDiSelezione & " and " & ConvertiNomeListinoInCampoDatabase(Listino.Text) & " >= " & Str(ConvertiInNumero(PrezzoDa.Text)) & " "
        End If
        If ConvertiInNumero(PrezzoA.Text) <> 0 Then
            StringaDiSelezione = StringaDiSelezione & " and " & ConvertiNomeListinoInCampoDatabase(Listino.Text) & " <= " & Str(ConvertiInNumero(PrezzoA.Text)) & " "
        End If

        ' The warehouse code is appended to the column name, so warehouse 2 filters on Magazzino2
        ' = 1.
        If CodiceMagazzino.Text <> "Tutti" Then
            StringaDiSelezione = StringaDiSelezione & " and Magazzino" & CodiceMagazzino.Text & " = 1 "
        End If

        If Campo1.Text <> "" Then
            StringaDiSelezione = StringaDiSelezione & " and Campo1 = @Campo1"
            CmdSQL.Parameters.AddWithValue("@Campo1", Campo1.Text)
        End If
        If Campo2.Text <> "" Then
            StringaDiSelezione = StringaDiSelezione & " and Campo2 = @Campo2"
            CmdSQL.Parameters.AddWithValue("@Campo2", Campo2.Text)
        End If
        If Campo3.Text <> "" Then
            StringaDiSelezione = StringaDiSelezione & " and Campo3 = @Campo3"
            CmdSQL.Parameters.AddWithValue("@Campo3", Campo3.Text)
        End If
        If Campo4.Text <> "" Then
            StringaDiSelezione = StringaDiSelezione & " and Campo4 = @Campo4"
            CmdSQL.Parameters.AddWithValue("@Campo4", Campo4.Text)
        End If
        If Campo5.Text <> "" Then
            StringaDiSelezione = StringaDiSelezione & " and Campo5 = @Campo5"
            CmdSQL.Parameters.AddWithValue("@Campo5", Campo5.Text)
        End If
        If SoloArticoliCheMovimentanoIlMagazzino.Checked = True Then
            ' A null NonMovimentaMagazzino is treated the same as 0, so articles with no value set
            ' are included.
            StringaDiSelezione = StringaDiSelezione & " and (NonMovimentaMagazzino = 0 or isnull(NonMovimentaMagazzino)) "
        End If
        ' With a specific warehouse the stock threshold applies to that warehouse's QtaMagazzinoN
        ' column. With "Tutti" it applies to the overall Qta.
        If CodiceMagazzino.Text <> "Tutti" Then
            If AbilitaArticoliConQtaMaggioreDi.Checked = True Then
                StringaDiSelezione = StringaDiSelezione & " and QtaMagazzino" & CodiceMagazzino.Text & " > " & Str(ConvertiInNumero(ArticoliConQtaMaggioreDi.Text)) & " "
            End If
        Else
            If AbilitaArticoliConQtaMaggioreDi.Checked = True Then
                StringaDiSelezione = StringaDiSelezione & " and Qta > " & Str(ConvertiInNumero(ArticoliConQtaMaggioreDi.Text)) & " "
            End If
        End If

        CmdSQL.CommandText = StringaDiSelezione
        CmdSQL.Connection = ConnessioneDB
        DatiTabellaArticoli = CmdSQL.ExecuteReader()
        ' COUNT(*) always returns one row. If the reader has none, the label keeps its previous
        ' text.
        If DatiTabellaArticoli.HasRows Then
            DatiTabellaArticoli.Read()
            If IsDBNull(DatiTabellaArticoli("SommaDiRecord")) = False Then
                LabelArticoliSelezionati.Text = DatiTabellaArticoli("SommaDiRecord") & " articoli selezionati ..."
            Else
                LabelArticoliSelezionati.Text = "0 articoli selezionati ..."
            End If
        End If
        DatiTabellaArticoli.Close()
    End Sub

    Private Sub SoloArticoliCheMovimentanoIlMagazzino_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SoloArticoliCheMovimentanoIlMagazzino.MouseUp
        ValorizzaLabelArticoliSelezionati()
    End Sub


    Private Sub Campo1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo1.SelectedIndexChanged
        ValorizzaLabelArticoliSelezionati()
    End Sub

    Private Sub Campo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo2.SelectedIndexChanged
        ValorizzaLabelArticoliSelezionati()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Campo3.SelectedIndexChanged
        ValorizzaLabelArticoliSelezionati()
    End Sub

    Private Sub Campo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo4.SelectedIndexChanged
        ValorizzaLabelArticoliSelezionati()
    End Sub

    Private Sub Campo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Campo5.SelectedIndexChanged
        ValorizzaLabelArticoliSelezionati()
    End Sub

    ''' <summary>
    ''' Only Backspace and Delete are acted on: they clear the filter and recount. Every other key
    ''' is swallowed here and in KeyPress, so the value can only be chosen from the list. The same
    ''' pattern repeats for Campo2 to Campo4.
    ''' </summary>
    Private Sub Campo1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Back Or e.KeyCode = Windows.Forms.Keys.Delete Then
            Campo1.Text = ""
            ValorizzaLabelArticoliSelezionati()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo1.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo2.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Back Or e.KeyCode = Windows.Forms.Keys.Delete Then
            Campo2.Text = ""
            ValorizzaLabelArticoliSelezionati()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo2.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Back Or e.KeyCode = Windows.Forms.Keys.Delete Then
            Campo3.Text = ""
            ValorizzaLabelArticoliSelezionati()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo3.KeyPress
        e.Handled = True
    End Sub

    Private Sub Campo4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Campo4.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Back Or e.KeyCode = Windows.Forms.Keys.Delete Then
            Campo4.Text = ""
            ValorizzaLabelArticoliSelezionati()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Campo4.KeyPress
        e.Handled = True
    End Sub

End Class
