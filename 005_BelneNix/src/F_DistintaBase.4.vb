' Lets the user edit the bill of materials of a composite article in the GrigliaComponenti grid.
' Clicks on its action columns change quantity or price, delete lines or move them; every such
' change sets Modificato, and most also recompute the total through CalcolaTotaleArticoloComposto.
' CaricaComponenti fills the grid from TabellaDistintaBase for the article in IndiceArticoloTMP.
' Salva_Click writes the grid back by deleting that article's rows and inserting one row per line,
' with the grid position as Ordinamento. The Campo combos, search boxes and sort selector mainly
' call AggiornaGrigliaArticoli or CercaInGriglia, and all database work shares ConnessioneDB and
' g_Comando.
Imports MySql.Data.MySqlClient

Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Acts on the clicked column. Columns 6 and 9 open F_Password for the quantity (cell 5) or the
    ''' price (cell 7), 10 and 11 add or subtract one unit, 12 deletes the line, and 13 and 14 move
    ''' it up or down. The data cells are filled by CaricaComponenti: 1 index, 2 code, 3
    ''' description, 4 unit, 5 quantity, 7 price, 8 price list.
    ''' </summary>
    Private Sub GrigliaComponenti_MouseUp(sender As Object, e As MouseEventArgs) Handles GrigliaComponenti.MouseUp
        Dim IndiceTMP, CodiceTMP, DescrizioneTMP, UMTMP, QtaTMP, CostoTMP, SpeseTMP, PrezzoTMP, ListinoTMP As String

        If GrigliaComponenti.CurrentCellAddress.X = 12 Then
            GrigliaComponenti.Rows.RemoveAt(GrigliaComponenti.CurrentRow.Index)
            Modificato = True

            CalcolaTotaleArticoloComposto()

        End If

        If GrigliaComponenti.CurrentCellAddress.X = 11 Then
            ' A quantity above 1 drops by one. A quantity of 1 or less removes the line instead,
            ' so 3 becomes 2, while 1 deletes it.
            If Val(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(5).Value) > 1 Then
                GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(5).Value = Val(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(5).Value) - 1
            Else
                GrigliaComponenti.Rows.RemoveAt(GrigliaComponenti.CurrentRow.Index)
            End If

            CalcolaTotaleArticoloComposto()

            Modificato = True

        End If

        If GrigliaComponenti.CurrentCellAddress.X = 10 Then
            ' Adds one unit; the result is written as a plain number, not reformatted with
            ' g_DecimaliQta as in the dialog path.
            GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(5).Value = Val(GrigliaComponenti.Rows(GrigliaComponenti.CurrentRow.Index).Cells(5).Value) + 1
            CalcolaTotaleArticoloComposto()

            Modificato = True

        End If

        If GrigliaComponenti.CurrentCellAddress.X = 13 Then
            With GrigliaComponenti
                Dim RowIndex As Integer
                RowIndex = .CurrentRow.Index

                ' The first line cannot move up. Inserting a blank at RowIndex-1 shifts the
                ' previous line to RowIndex and the clicked one to RowIndex+1, which is copied,
                ' removed and written into the blank. With A,B,C and C clicked (RowIndex 2):
                ' A,_,B,C, then A,_,B, then A,C,B.
                If RowIndex > 0 Then
                    .Rows.Insert(RowIndex - 1, 1)
                    ' Only cells 0 to 8 are carried, as formatted text, so cell 14, which holds
                    ' Ordinamento after loading, stays empty on the moved line.
                    IndiceTMP = .Rows(RowIndex + 1).Cells(0).FormattedValue
                    CodiceTMP = .Rows(RowIndex + 1).Cells(1).FormattedValue
                    DescrizioneTMP = .Rows(RowIndex + 1).Cells(2).FormattedValue
                    UMTMP = .Rows(RowIndex + 1).Cells(3).FormattedValue
                    QtaTMP = .Rows(RowIndex + 1).Cells(4).FormattedValue
                    CostoTMP = .Rows(RowIndex + 1).Cells(5).FormattedValue
                    SpeseTMP = .Rows(RowIndex + 1).Cells(6).FormattedValue
                    PrezzoTMP = .Rows(RowIndex + 1).Cells(7).FormattedValue
                    ListinoTMP = .Rows(RowIndex + 1).Cells(8).FormattedValue
                    .Rows.RemoveAt(RowIndex + 1)

                    GrigliaComponenti.Rows(RowIndex - 1).Cells(0).Value = IndiceTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(1).Value = CodiceTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(2).Value = DescrizioneTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(3).Value = UMTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(4).Value = QtaTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(5).Value = CostoTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(6).Value = SpeseTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(7).Value = PrezzoTMP
                    GrigliaComponenti.Rows(RowIndex - 1).Cells(8).Value = ListinoTMP
                End If

                ' Set even when RowIndex is 0 and nothing moved; the total is not recomputed
                ' because order does not change the sum.
                Modificato = True

            End With
        End If

        If GrigliaComponenti.CurrentCellAddress.X = 14 Then
            With GrigliaComponenti
                Dim RowIndex As Integer
                RowIndex = .CurrentRow.Index
                ' The last line cannot move down. The blank goes in at RowIndex, so the clicked
                ' line sits at RowIndex+1 and its successor at RowIndex+2; that successor is
                ' copied into the blank and removed. With A,B,C and A clicked (RowIndex 0):
                ' _,A,B,C, then _,A,C, then B,A,C.
                If RowIndex < .RowCount - 1 Then
                    .Rows.Insert(RowIndex, 1)
                    IndiceTMP = .Rows(RowIndex + 2).Cells(0).FormattedValue
                    CodiceTMP = .Rows(RowIndex + 2).Cells(1).FormattedValue
                    DescrizioneTMP = .Rows(RowIndex + 2).Cells(2).FormattedValue
                    UMTMP = .Rows(RowIndex + 2).Cells(3).FormattedValue
                    QtaTMP = .Rows(RowIndex + 2).Cells(4).FormattedValue
                    CostoTMP = .Rows(RowIndex + 2).Cells(5).FormattedValue
                    SpeseTMP = .Rows(RowIndex + 2).Cells(6).FormattedValue
                    PrezzoTMP = .Rows(RowIndex + 2).Cells(7).FormattedValue
                    ListinoTMP = .Rows(RowIndex + 2).Cells(8).FormattedValue
                    .Rows.RemoveAt(RowIndex + 2)

                    GrigliaComponenti.Rows(RowIndex).Cells(0).Value = IndiceTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(1).Value = CodiceTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(2).Value = DescrizioneTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(3).Value = UMTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(4).Value = QtaTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(5).Value = CostoTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(6).Value = SpeseTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(7).Value = PrezzoTMP
                    GrigliaComponenti.Rows(RowIndex).Cells(8).Value = ListinoTMP
                End If

                Modificato = True
            End With
        End If

        If GrigliaComponenti.CurrentCellAddress.X = 9 Then
            Dim CurrentRow As Integer
            CurrentRow = GrigliaComponenti.CurrentRow.Index

            ' F_Password serves as an input box: title and proposed value are set first, masking
            ' is turned off, and the typed value comes back in g_PasswordValore.
            F_Password.Titolo.Text = "Inserire il prezzo del componente:"
            F_Password.ValoreProposto.Text = GrigliaComponenti.Rows(CurrentRow).Cells(7).FormattedValue
            F_Password.AbilitaPasswordChar.Checked = False
            F_Password.ShowDialog()

            ' With nothing returned the price is kept; otherwise it is reformatted to
            ' g_DecimaliPrezzo decimals.
            If g_PasswordValore <> "" Then
                GrigliaComponenti.Rows(CurrentRow).Cells(7).Value = FormatNumber(g_PasswordValore, g_DecimaliPrezzo)
            End If

            ' Recomputed and flagged as modified even when the dialog returned nothing.
            CalcolaTotaleArticoloComposto()

            Modificato = True
        End If

        If GrigliaComponenti.CurrentCellAddress.X = 6 Then
            Dim CurrentRow As Integer
            CurrentRow = GrigliaComponenti.CurrentRow.Index

            ' Same dialog flow as the price column, applied to the quantity in cell 5 with
            ' g_DecimaliQta decimals.
            F_Password.Titolo.Text = "Inserire la quantità del componente:"
            F_Password.ValoreProposto.Text = GrigliaComponenti.Rows(CurrentRow).Cells(5).FormattedValue
            F_Password.AbilitaPasswordChar.Checked = False
            F_Password.ShowDialog()

            If g_PasswordValore <> "" Then
                GrigliaComponenti.Rows(CurrentRow).Cells(5).Value = FormatNumber(g_PasswordValore, g_DecimaliQta)
            End If

            CalcolaTotaleArticoloComposto()

            Modificato = True
        End If

        ' Drops the selection left by the click on the action cell.
        GrigliaComponenti.ClearSelection()
    End Sub
    ''' <summary>
    ''' Reads the saved components of the article indexed by IndiceArticoloTMP in stored Ordinamento
    ''' order, then recomputes the total.
    ''' </summary>
    Public Sub CaricaComponenti()
        Dim ComandoSQL As New MySqlCommand
        Dim ReadDistintaBase As MySqlDataReader

        g_Comando = "Select * from TabellaDistintaBase where IndiceArticoloComposto = " & Val(IndiceArticoloTMP) & " ORDER BY Ordinamento "
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB

        ReadDistintaBase = ComandoSQL.ExecuteReader
        ' The grid is cleared only when the query returns rows; for an article with none, lines
        ' already in the grid stay. The grid stays hidden while rows are added.
        If ReadDistintaBase.HasRows Then
            GrigliaComponenti.Visible = False
            GrigliaComponenti.DataSource = Nothing
            GrigliaComponenti.RowCount = 0
            GrigliaComponenti.Refresh()
            While ReadDistintaBase.Read
                ' Each record is appended and written into the last line, RowCount-1; cells 0 and
                ' 6 are not filled.
                GrigliaComponenti.Rows.Add(1)
                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(1).Value = ReadDistintaBase("IndiceArticolo")
                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(2).Value = ReadDistintaBase("CodiceArticolo")
                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(3).Value = ReadDistintaBase("DescrizioneArticolo")
                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(4).Value = ReadDistintaBase("UMArticolo")
                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(5).Value = ReadDistintaBase("QuantitaArticolo")
                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(7).Value = ReadDistintaBase("PrezzoArticolo")

                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(8).Value = ReadDistintaBase("Listino")

                GrigliaComponenti.Rows(GrigliaComponenti.RowCount - 1).Cells(14).Value = ReadDistintaBase("Ordinamento")

                ' The checkbox is set once per record, so the last record's value is kept; a
                ' database NULL counts as unchecked.
                If Not IsDBNull(ReadDistintaBase("NascondiCodiceEDescrizioneKIT")) Then
                    NascondiCodiceEDescrizioneKIT.Checked = Converti10(CInt(ReadDistintaBase("NascondiCodiceEDescrizioneKIT")))
                Else
                    NascondiCodiceEDescrizioneKIT.Checked = False
                End If

            End While
            GrigliaComponenti.Visible = True
        End If
        ' Closed before ConnessioneDB runs anything else, since a MySQL connection holds one open
        ' reader at a time.
        ReadDistintaBase.Close()

        CalcolaTotaleArticoloComposto()

        GrigliaComponenti.ClearSelection()
    End Sub

    ''' <summary>
    ''' Sums price (cell 7) times quantity (cell 5) over all lines, parsing the displayed text with
    ''' ConvertiInNumero. Lines of 10 × 3 and 2.5 × 2 give 35, shown with g_DecimaliValuta decimals
    ''' and a euro sign; an empty grid gives 0.
    ''' </summary>
    Public Sub CalcolaTotaleArticoloComposto()
        Dim TotaleDistintaTMP As Double

        For I = 0 To GrigliaComponenti.RowCount - 1
            TotaleDistintaTMP += ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(7).FormattedValue) * ConvertiInNumero(GrigliaComponenti.Rows(I).Cells(5).FormattedValue)
        Next

        TotaleDistinta.Text = FormatNumber(TotaleDistintaTMP, g_DecimaliValuta) & " €"

    End Sub

    ''' <summary>
    ''' Refills the four Campo combos with one query. Each combo first gets a blank item at index 0,
    ''' then rows are routed by RiferimentoCombo, in NumeroRiga order within each combo thanks to
    ''' the ORDER BY.
    ''' </summary>
    Public Sub CaricaComboArticoli()
        Dim ComandoSQL As New MySqlCommand
        Dim ReadCombo As MySqlDataReader

        Campo1.Items.Clear()
        Campo2.Items.Clear()
        Campo3.Items.Clear()
        Campo4.Items.Clear()

        Campo1.Items.Add("")
        Campo2.Items.Add("")
        Campo3.Items.Add("")
        Campo4.Items.Add("")

        g_Comando = "Select * From TabellaDatiCombo Where RiferimentoCombo = 'Campo1_Articolo' or RiferimentoCombo = 'Campo2_Articolo' or RiferimentoCombo = 'Campo3_Articolo' or RiferimentoCombo = 'Campo4_Articolo' ORDER BY RiferimentoCombo, NumeroRiga "
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB

        ReadCombo = ComandoSQL.ExecuteReader

        If ReadCombo.HasRows Then
            While ReadCombo.Read
                Select Case ReadCombo("RiferimentoCombo")
                    Case "Campo1_Articolo" : Campo1.Items.Add(ReadCombo("Descrizione"))
                    Case "Campo2_Articolo" : Campo2.Items.Add(ReadCombo("Descrizione"))
                    Case "Campo3_Articolo" : Campo3.Items.Add(ReadCombo("Descrizione"))
                    Case "Campo4_Articolo" : Campo4.Items.Add(ReadCombo("Descrizione"))
                End Select
            End While
        End If

        ReadCombo.Close()

    End Sub
    ''' <summary>
    ''' Back and Delete clear the combo and refresh the article grid; every other key is marked
    ''' handled. Since KeyPress also swallows characters, the value can only be picked from the list
    ''' or cleared.
    ''' </summary>
    Private Sub Campo1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo1.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo1.Text = ""
            AggiornaGrigliaArticoli()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo1.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Campo2, Campo3 and Campo4 follow the same key rules as Campo1.
    ''' </summary>
    Private Sub Campo2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo2.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo2.Text = ""
            AggiornaGrigliaArticoli()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo2.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo3.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo3.Text = ""
            AggiornaGrigliaArticoli()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo3.KeyPress
        e.Handled = True
    End Sub
    Private Sub Campo4_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Campo4.KeyDown
        If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
            Campo4.Text = ""
            AggiornaGrigliaArticoli()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub Campo4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Campo4.KeyPress
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Any selection change in the four combos reruns the grid search.
    ''' </summary>
    Private Sub Campo1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo1.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo2.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo3.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    Private Sub Campo4_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Campo4.SelectedIndexChanged
        CercaInGriglia()
    End Sub

    ''' <summary>
    ''' Clears both text filters and searches again; the Campo combos are left as they are.
    ''' </summary>
    Private Sub ResetCampi_Click(sender As System.Object, e As System.EventArgs) Handles ResetCampi.Click
        CodiceRic.Text = ""
        DescrizioneRic.Text = ""
        CercaInGriglia()
    End Sub

    Private Sub CodiceRic_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles CodiceRic.KeyUp
        CercaInGriglia()
    End Sub

    Private Sub DescrizioneRic_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DescrizioneRic.KeyUp
        CercaInGriglia()
    End Sub

    Private Sub CercaIniziali_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaIniziali.MouseUp
        CercaInGriglia()
    End Sub

    Private Sub CercaInQualunqueParte_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles CercaInQualunqueParte.MouseUp
        CercaInGriglia()
    End Sub
    ''' <summary>
    ''' The chosen sort is stored under F_DistintaBase_Ordinamento first; the article grid is then
    ''' reloaded before the search filters are applied again.
    ''' </summary>
    Private Sub Ordinamento_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Ordinamento.SelectedIndexChanged
        ScriviVarString("F_DistintaBase_Ordinamento", Ordinamento.Text)
        AggiornaGrigliaArticoli()
        CercaInGriglia()
    End Sub
    ''' <summary>
    ''' Deletes every stored component row of the current composite article and leaves the grid
    ''' untouched.
    ''' </summary>
    Public Sub Cancella()

        Dim ComandoSQL As New MySqlCommand

        g_Comando = "DELETE from TabellaDistintaBase where IndiceArticoloComposto = " & Val(IndiceArticoloTMP) & " "
        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()

    End Sub
    ''' <summary>
    ''' After confirmation, deletes the stored rows, refreshes the TabellaDistintaBase support
    ''' dataset, logs unless logging is disabled, then empties the grid.
    ''' </summary>
    Private Sub CancellaDistinta_Click(sender As System.Object, e As System.EventArgs) Handles CancellaDistinta.Click

        ' The "SollerixRead" licence is refused before the user is asked to confirm.
        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation) : Exit Sub
        End If

        If MsgBox("Cancellare la distinta base?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        Cancella()
        CaricaDatasetGenericoDiAppoggio("TabellaDistintaBase")

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Cancellazione distinte base articolo: " & LabelArticolo.Text, False)
        End If

        Me.GrigliaComponenti.DataSource = Nothing
        Me.GrigliaComponenti.RowCount = 0
        Me.GrigliaComponenti.Refresh()

        F_MsgBox.ShowDialog()
    End Sub

    Private Sub Salva_Click(sender As System.Object, e As System.EventArgs) Handles SalvaDistinta.Click
        Dim ComandoSQL As New MySqlCommand
        Dim I As Integer

        ' Reset first so every early exit leaves it False; it turns True only after the whole
        ' save.
        RegistrazioneCompletata = False

        If g_TipoLicenza = "SollerixRead" Then
            MsgBox("Funzione non disponibile in versione ""Read""!", MsgBoxStyle.Exclamation) : Exit Sub
        End If

        If Me.GrigliaComponenti.RowCount < 1 Then
            ' DefaultButton2 makes No the default answer when the bill is empty.
            If MsgBox("Attenzione, non è stato associato alcun componente all'articolo, continuare ugualmente?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        ' NonVisualizzareMsgboxQuestion skips only this confirmation, not the empty-grid warning.
        If Not NonVisualizzareMsgboxQuestion Then
            If MsgBox("Salvare la distinta base?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then
                Exit Sub
            End If
        End If


        ' One multi-statement command removes the old component rows and stores both pricing
        ' choices on the article's TabellaArticoli record.
        g_Comando = "DELETE from TabellaDistintaBase where IndiceArticoloComposto = " & Val(IndiceArticoloTMP) & "; "
        g_Comando = g_Comando & "UPDATE TabellaArticoli SET "
        g_Comando = g_Comando & "TipologiaPrezziDistinta = '" & ConvertiInStringa(Me.TipologiaPrezziDistinta.Text) & "', "
        g_Comando = g_Comando & "ListinoDaAggiornareDaDistinta = '" & ConvertiInStringa(Me.ListinoDaAggiornare.Text) & "' "
        g_Comando = g_Comando & "WHERE Indice = " & Val(IndiceArticoloTMP) & " "

        ComandoSQL.CommandText = g_Comando
        ComandoSQL.Connection = ConnessioneDB
        ComandoSQL.ExecuteNonQuery()
        ComandoSQL.Dispose()

        g_Comando = ""

        ' All inserts are joined into one batch. Ordinamento gets the loop index I, so the grid
        ' order after any moves becomes the stored order that CaricaComponenti reads back.
        For I = 0 To Me.GrigliaComponenti.RowCount - 1
            g_Comando = g_Comando & "INSERT INTO TabellaDistintaBase (IndiceArticoloComposto, CodiceArticoloComposto, DescrizioneArticoloComposto, IndiceArticolo, CodiceArticolo, DescrizioneArticolo, UMArticolo, QuantitaArticolo, PrezzoArticolo, Ordinamento, NascondiCodiceEDescrizioneKIT, Listino) "
            g_Comando = g_Comando & "VALUES ("
            g_Comando = g_Comando & "" & Val(IndiceArticoloTMP) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(CodiceArticoloTMP) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(DescrizioneArticoloTMP) & "', "
            g_Comando = g_Comando & "" & Val(Me.GrigliaComponenti.Rows(I).Cells(1).FormattedValue) & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Me.GrigliaComponenti.Rows(I).Cells(2).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Me.GrigliaComponenti.Rows(I).Cells(3).FormattedValue) & "', "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Me.GrigliaComponenti.Rows(I).Cells(4).FormattedValue) & "', "
            ' Str always writes a period as the decimal separator, whatever the regional settings.
            g_Comando = g_Comando & "" & Str(ConvertiInNumero(Me.GrigliaComponenti.Rows(I).Cells(5).FormattedValue)) & ", "
            ' A price of 0 is stored as NULL.
            If ConvertiInNumero(Me.GrigliaComponenti.Rows(I).Cells(7).FormattedValue) = 0 Then
                g_Comando = g_Comando & "NULL, "
            Else
                g_Comando = g_Comando & "" & Str(ConvertiInNumero(Me.GrigliaComponenti.Rows(I).Cells(7).FormattedValue)) & ", "
            End If


            g_Comando = g_Comando & "" & I & ", "
            ' Boolean.GetHashCode yields 1 for True and 0 for False; the same flag goes on every
            ' row.
            g_Comando = g_Comando & "" & NascondiCodiceEDescrizioneKIT.Checked.GetHashCode & ", "
            g_Comando = g_Comando & "'" & ConvertiInStringa(Me.GrigliaComponenti.Rows(I).Cells(8).FormattedValue) & "' "
            g_Comando = g_Comando & ");"

        Next

        ' An empty grid leaves g_Comando empty, so nothing is inserted and, after the delete
        ' above, the article has no stored components.
        If g_Comando <> "" Then
            ComandoSQL.CommandText = g_Comando
            ComandoSQL.Connection = ConnessioneDB
            ComandoSQL.ExecuteNonQuery()
            ComandoSQL.Dispose()
        End If

        If TrovaDatiArticolo(CodiceArticoloTMP, "Tipologia") <> "ArticoloCompostoKit" Then  'Gli articoli KKA non vanno modificati a studio ma solo al momento del carico merci
            ImpostaPrezzoDistintaInListino()
        End If

        If g_DisabilitaLogOperazioni = False Then
            ScriviLog(g_Utente, My.Computer.Name, CStr(Date.Now), "Salvataggio distinte base articolo: " & LabelArticolo.Text, False)
        End If

        ' Both grids are reloaded and the support dataset refreshed before Modificato is cleared.
        AggiornaGrigliaComponenti()

        CaricaComponenti()

        CaricaDatasetGenericoDiAppoggio("TabellaDistintaBase")

        Modificato = False
        RegistrazioneCompletata = True

        F_MsgBox.ShowDialog()
    End Sub

End Class
