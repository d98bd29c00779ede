' Builds rows of the label grid GrigliaEtichette from the rows of Griglia, adding one label row
' for each source row whose cell 1 is not blank. Each of the five label columns 0 to 4 takes its
' content from the source column named by the text of TipoColonnaRiga1 to TipoColonnaRiga5. That
' text is read again for every row, and cell 5 is set to "1". A label row is removed again when
' its five content cells and cell 6 all come out empty. Rows are appended after any already in
' GrigliaEtichette, so calling the method twice adds the same labels twice, and at the end focus
' and the current cell move to the last row of the label grid.
Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies text through FormattedValue, so each label gets what Griglia displays rather than the
    ''' underlying cell value. Griglia must have cell 1 on every row, and cells 0 to 8 as far as the
    ''' selectors ask for them, or the index throws.
    ''' </summary>
    Sub InserisciIntestatarioDocumento()

        ' Riga is 0, so the scan covers every row of Griglia from the first.
        Dim Riga As Integer = 0

        ' These hold the selector texts only for the row being built, because each one is reread
        ' from its control inside the loop.
        Dim tmpTipoColonna1 As String
        Dim tmpTipoColonna2 As String
        Dim tmpTipoColonna3 As String
        Dim tmpTipoColonna4 As String
        Dim tmpTipoColonna5 As String


        For i As Integer = Riga To Griglia.RowCount - 1

            ' Cell 1 is the source read for RagioneSociale. A row whose trimmed text there is
            ' empty is skipped entirely, even if Cognome, Nome or other cells hold data.
            If Trim(Griglia.Rows(i).Cells(1).FormattedValue) <> "" Then

                ' When the grid shows its new-row placeholder, Rows.Add inserts in front of it,
                ' which is why every later access uses RowCount - 2. For example, with 3 filled
                ' rows plus the placeholder, RowCount is 5 after the add and index 3 is the row
                ' just added. The index relies on that placeholder being present.
                GrigliaEtichette.Rows.Add()
                ' Under Mono the added row takes the current cell and its editor, which would overwrite
                ' the first value when it closes: it is closed first.
                GrigliaEtichette.CurrentCell = Nothing

                '-------------------------------------------------------------------------------
                ' COLONNA 1
                '-------------------------------------------------------------------------------
                tmpTipoColonna1 = TipoColonnaRiga1.Text
                ' The selector text maps to a source cell: Codice 0, RagioneSociale 1, Cognome 2,
                ' Nome 3, Indirizzo 4, Cap 5, Comune 6, Provincia 7, the CampoAltroTMP field 8.
                ' The first matching branch wins, and a text matching none leaves label cell 0
                ' unset.
                If tmpTipoColonna1 = "Codice" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(0).FormattedValue
                ElseIf tmpTipoColonna1 = "RagioneSociale" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(1).FormattedValue
                ElseIf tmpTipoColonna1 = "Cognome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(2).FormattedValue
                ElseIf tmpTipoColonna1 = "Nome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(3).FormattedValue
                ElseIf tmpTipoColonna1 = "Indirizzo" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(4).FormattedValue
                ElseIf tmpTipoColonna1 = "Cap" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(5).FormattedValue
                ElseIf tmpTipoColonna1 = "Comune" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(6).FormattedValue
                ElseIf tmpTipoColonna1 = "Provincia" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(7).FormattedValue
                ElseIf tmpTipoColonna1 = "Cap Comune (Pr.)" Then
                    ' Joins cells 5, 6 and 7 as Cap, space, Comune, then Provincia in parentheses:
                    ' 12345, Town and XY give "12345 Town (XY)". With all three empty the result
                    ' is two spaces and "()", which is not empty, so such a row survives the
                    ' empty-row check.
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(5).FormattedValue & " " & Griglia.Rows(i).Cells(6).FormattedValue & " (" & Griglia.Rows(i).Cells(7).FormattedValue & ")"
                ElseIf tmpTipoColonna1 = CampoAltroTMP Then
                    ' CampoAltroTMP is compared last, so if it holds one of the fixed names above,
                    ' that fixed branch is taken and cell 8 is not read.
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(8).FormattedValue
                End If


                '-------------------------------------------------------------------------------
                ' COLONNA 2
                '-------------------------------------------------------------------------------
                tmpTipoColonna2 = TipoColonnaRiga2.Text
                ' Uses the same selector table as column 1, applied to TipoColonnaRiga2 and
                ' written to label cell 1. One source cell can feed several label columns when two
                ' selectors show the same text.
                If tmpTipoColonna2 = "Codice" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(0).FormattedValue
                ElseIf tmpTipoColonna2 = "RagioneSociale" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(1).FormattedValue
                ElseIf tmpTipoColonna2 = "Cognome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(2).FormattedValue
                ElseIf tmpTipoColonna2 = "Nome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(3).FormattedValue
                ElseIf tmpTipoColonna2 = "Indirizzo" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(4).FormattedValue
                ElseIf tmpTipoColonna2 = "Cap" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(5).FormattedValue
                ElseIf tmpTipoColonna2 = "Comune" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(6).FormattedValue
                ElseIf tmpTipoColonna2 = "Provincia" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(7).FormattedValue
                ElseIf tmpTipoColonna2 = "Cap Comune (Pr.)" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(5).FormattedValue & " " & Griglia.Rows(i).Cells(6).FormattedValue & " (" & Griglia.Rows(i).Cells(7).FormattedValue & ")"
                ElseIf tmpTipoColonna2 = CampoAltroTMP Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(8).FormattedValue
                End If


                '-------------------------------------------------------------------------------
                ' COLONNA 3
                '-------------------------------------------------------------------------------
                tmpTipoColonna3 = TipoColonnaRiga3.Text
                If tmpTipoColonna3 = "Codice" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(0).FormattedValue
                ElseIf tmpTipoColonna3 = "RagioneSociale" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(1).FormattedValue
                ElseIf tmpTipoColonna3 = "Cognome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(2).FormattedValue
                ElseIf tmpTipoColonna3 = "Nome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(3).FormattedValue
                ElseIf tmpTipoColonna3 = "Indirizzo" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(4).FormattedValue
                ElseIf tmpTipoColonna3 = "Cap" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(5).FormattedValue
                ElseIf tmpTipoColonna3 = "Comune" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(6).FormattedValue
                ElseIf tmpTipoColonna3 = "Provincia" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(7).FormattedValue
                ElseIf tmpTipoColonna3 = "Cap Comune (Pr.)" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(5).FormattedValue & " " & Griglia.Rows(i).Cells(6).FormattedValue & " (" & Griglia.Rows(i).Cells(7).FormattedValue & ")"
                ElseIf tmpTipoColonna3 = CampoAltroTMP Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(8).FormattedValue
                End If


                '-------------------------------------------------------------------------------
                ' COLONNA 4
                '-------------------------------------------------------------------------------
                tmpTipoColonna4 = TipoColonnaRiga4.Text
                If tmpTipoColonna4 = "Codice" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(0).FormattedValue
                ElseIf tmpTipoColonna4 = "RagioneSociale" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(1).FormattedValue
                ElseIf tmpTipoColonna4 = "Cognome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(2).FormattedValue
                ElseIf tmpTipoColonna4 = "Nome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(3).FormattedValue
                ElseIf tmpTipoColonna4 = "Indirizzo" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(4).FormattedValue
                ElseIf tmpTipoColonna4 = "Cap" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(5).FormattedValue
                ElseIf tmpTipoColonna4 = "Comune" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(6).FormattedValue
                ElseIf tmpTipoColonna4 = "Provincia" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(7).FormattedValue
                ElseIf tmpTipoColonna4 = "Cap Comune (Pr.)" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(5).FormattedValue & " " & Griglia.Rows(i).Cells(6).FormattedValue & " (" & Griglia.Rows(i).Cells(7).FormattedValue & ")"
                ElseIf tmpTipoColonna4 = CampoAltroTMP Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(8).FormattedValue
                End If

                '-------------------------------------------------------------------------------
                ' COLONNA 5
                '-------------------------------------------------------------------------------
                tmpTipoColonna5 = TipoColonnaRiga5.Text
                ' The fifth selector fills label cell 4, completing the five content cells that
                ' the empty-row check below inspects.
                If tmpTipoColonna5 = "Codice" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(0).FormattedValue
                ElseIf tmpTipoColonna5 = "RagioneSociale" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(1).FormattedValue
                ElseIf tmpTipoColonna5 = "Cognome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(2).FormattedValue
                ElseIf tmpTipoColonna5 = "Nome" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(3).FormattedValue
                ElseIf tmpTipoColonna5 = "Indirizzo" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(4).FormattedValue
                ElseIf tmpTipoColonna5 = "Cap" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(5).FormattedValue
                ElseIf tmpTipoColonna5 = "Comune" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(6).FormattedValue
                ElseIf tmpTipoColonna5 = "Provincia" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(7).FormattedValue
                ElseIf tmpTipoColonna5 = "Cap Comune (Pr.)" Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(5).FormattedValue & " " & Griglia.Rows(i).Cells(6).FormattedValue & " (" & Griglia.Rows(i).Cells(7).FormattedValue & ")"
                ElseIf tmpTipoColonna5 = CampoAltroTMP Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(8).FormattedValue
                End If

                ' Cell 5 gets the fixed text "1" on every added row. It is left out of the
                ' empty-row check, since with it included no row would ever count as empty.
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(5).Value = "1"


                '------------------------------------------------------------------
                ' CONTROLLO RIGA VUOTA
                '-------------------------------------------------------------------
                If GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).FormattedValue = "" And _
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).FormattedValue = "" And _
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).FormattedValue = "" And _
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).FormattedValue = "" And _
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).FormattedValue = "" And _
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).FormattedValue = "" Then
                    ' Removes the row just added when all five content cells and cell 6 show empty
                    ' text. Cell 6 is not written here, so it only takes part through whatever the
                    ' new row holds there by default. Removing at RowCount - 2 keeps the
                    ' placeholder last, so the index stays valid on the next iteration.
                    GrigliaEtichette.Rows.RemoveAt(GrigliaEtichette.RowCount - 2)
                End If


            End If
        Next

        ' Focus goes to the label grid after the batch of additions, during which CurrentCell was
        ' cleared on each added row.
        GrigliaEtichette.Focus()
        ' Selects column 0 of the last row, which with the placeholder present is the empty new
        ' row, so the cursor lands after the added labels rather than on one of them.
        GrigliaEtichette.CurrentCell = GrigliaEtichette(0, GrigliaEtichette.RowCount - 1)

    End Sub


End Class
