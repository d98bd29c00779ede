' Copies the rows of the item grid Griglia into the label grid GrigliaEtichette, adding one label
' row for each item whose first cell has text. The controls TipoColonnaRiga1 to TipoColonnaRiga5
' each choose which source column fills label columns 0 to 4. Price choices go through
' ConvertiInNumeroPerDB and CalcolaSconto with a paired column, then get formatted to
' g_DecimaliPrezzo decimals. Four choices are matched against the names in g_NomeCampo1Articolo to
' g_NomeCampo4Articolo. Column 5 always gets "1", and column 6 is filled from source column 27
' only when TipoColonnaBarcode reads "Barcode". The code depends on the fixed source column layout
' 0 to 27 and on the label grid keeping its trailing new-row line, so every added row sits at
' RowCount - 2.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends label rows to whatever GrigliaEtichette already holds and never clears it, so
    ''' calling it twice adds each item twice. Each row is built fully and checked for emptiness
    ''' before the next source row is read. A label row that ends up with nothing in columns 0 to 4
    ''' and nothing in column 6 is removed again straight away.
    ''' </summary>
    Public Sub InserisciArticoli()
        ' k is never changed, so the loop always scans Griglia from its first row.
        Dim k As Integer = 0

        ' The source row count is read once when the loop starts. The loop only reads Griglia and
        ' never adds or removes rows there, so the bound stays valid.
        For i As Integer = k To Griglia.RowCount - 1
            ' A source row with an empty first cell is skipped entirely, so blank lines in Griglia
            ' never produce a label row. The test uses the displayed text (FormattedValue), not
            ' the stored Value.
            If Griglia.Rows(i).Cells(0).FormattedValue <> "" Then
                ' Rows.Add puts the new blank row above the grid's trailing new-row line. That is
                ' why every write below addresses index RowCount - 2 and not the last index.
                GrigliaEtichette.Rows.Add()
                ' Under Mono the added row takes the current cell and its editor, which would overwrite
                ' the first value when it closes: it is closed first.
                GrigliaEtichette.CurrentCell = Nothing

                'Riga 1
                Select Case TipoColonnaRiga1.Text
                    ' Fills label column 0 from the option shown in TipoColonnaRiga1. Select Case
                    ' stops at the first case that matches, so a fixed label listed earlier wins
                    ' over a custom field name with the same text. Text that matches no case
                    ' leaves the cell unset, and the row may then be dropped by the emptiness
                    ' check below.
                    Case "Codice"
                        ' Copies the displayed text of source column 0. The same choice in any of
                        ' the five line selectors always reads this source column; only the target
                        ' label column changes between blocks.
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(0).FormattedValue
                    Case "Descrizione"
                        ' "Descrizione" always reads source column 1, with no conversion applied.
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(1).FormattedValue
                    Case "UM"
                        ' "UM" reads source column 2 and "CodiceIVA" reads column 3; both are
                        ' copied as displayed text.
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(2).FormattedValue
                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(3).FormattedValue
                    ' Purchase and sale prices are computed, not copied. The price cell and its
                    ' paired cell each go through ConvertiInNumeroPerDB, then both are passed to
                    ' CalcolaSconto with 0 as the third argument.
                    Case "PrezzoAcquisto"
                        ' FormatNumber turns the result into text with g_DecimaliPrezzo digits
                        ' after the decimal separator. For example, with g_DecimaliPrezzo at 2, a
                        ' result of 12.5 shows as "12.50". Digit grouping follows the regional
                        ' settings, so 1234.5 can show as "1,234.50".
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Each "ii" variant reads the next price column but shares the same paired
                    ' column. Here columns 4 and 5 both pair with column 21.
                    Case "PrezzoAcquistoii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(5).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Sale price 1 uses columns 6 and 7, and both pair with column 22. The rule
                    ' continues for each level: levels 2 to 5 use columns 8/9, 10/11, 12/13 and
                    ' 14/15, paired with columns 23, 24, 25 and 26.
                    Case "PrezzoVendita1"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(6).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(7).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Level 2 pairs its columns 8 and 9 with column 23.
                    Case "PrezzoVendita2"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(8).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(9).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Level 3 pairs its columns 10 and 11 with column 24.
                    Case "PrezzoVendita3"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(10).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(11).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Level 4 pairs its columns 12 and 13 with column 25.
                    Case "PrezzoVendita4"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(12).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(13).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Level 5 pairs its columns 14 and 15 with column 26. Column 26 is the last
                    ' paired column the price cases read.
                    Case "PrezzoVendita5"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(14).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(15).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    ' These four cases are not fixed text. Each one compares the selector against
                    ' a global name with its last character cut off by Mid. For example, a
                    ' five-character name matches the selector text made of its first four
                    ' characters. Each global must hold at least one character, because an empty
                    ' one gives Mid a length of -1, and Mid raises an error on a negative length.
                    Case Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)
                        ' The four custom names map in order to source columns 16, 17, 18 and 19.
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(16).FormattedValue
                    Case Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(17).FormattedValue
                    Case Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(18).FormattedValue
                    Case Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(19).FormattedValue
                    ' "Gruppo Provv." is the last case and reads source column 20. Columns 20 and
                    ' 27 are the only source columns past 15 that are copied without pairing.
                    Case "Gruppo Provv."
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(20).FormattedValue
                End Select

                'Riga 2
                Select Case TipoColonnaRiga2.Text
                    ' Same mapping as the block above, but the target is label column 1 and the
                    ' selector is TipoColonnaRiga2. Any new option or column change has to be
                    ' repeated in all five blocks to stay consistent.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(0).FormattedValue
                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(1).FormattedValue
                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(2).FormattedValue
                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(3).FormattedValue
                    ' If two line selectors pick the same price, the conversion, the CalcolaSconto
                    ' call and the formatting simply run again in each block. Both label cells
                    ' then hold the same text.
                    Case "PrezzoAcquisto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoAcquistoii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(5).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(6).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(7).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(8).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(9).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(10).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(11).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(12).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(13).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(14).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(15).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Within each block, the trimmed custom names are evaluated again in case
                    ' order, and only until a case matches.
                    Case Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(16).FormattedValue
                    Case Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(17).FormattedValue
                    Case Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(18).FormattedValue
                    Case Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(19).FormattedValue
                    ' Column 20 goes into label column 1 when the second selector shows "Gruppo
                    ' Provv.".
                    Case "Gruppo Provv."
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(20).FormattedValue
                End Select

                'Riga 3
                Select Case TipoColonnaRiga3.Text
                    ' Third selector, TipoColonnaRiga3, filling label column 2 with the same
                    ' source mapping.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(0).FormattedValue
                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(1).FormattedValue
                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(2).FormattedValue
                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(3).FormattedValue
                    ' Label column 2 gets the formatted purchase price built from columns 4 and
                    ' 21.
                    Case "PrezzoAcquisto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoAcquistoii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(5).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(6).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(7).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(8).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(9).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(10).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(11).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(12).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(13).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(14).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(15).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    ' A custom field chosen here fills label column 2 from source columns 16 to
                    ' 19.
                    Case Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(16).FormattedValue
                    Case Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(17).FormattedValue
                    Case Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(18).FormattedValue
                    Case Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(19).FormattedValue
                    Case "Gruppo Provv."
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(20).FormattedValue
                End Select

                'Riga 4
                Select Case TipoColonnaRiga4.Text
                    ' Fourth selector, TipoColonnaRiga4, filling label column 3.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(0).FormattedValue
                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(1).FormattedValue
                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(2).FormattedValue
                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(3).FormattedValue
                    ' The price text for label column 3 is computed the same way, with columns 4
                    ' and 21 for the first purchase price.
                    Case "PrezzoAcquisto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoAcquistoii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(5).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(6).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(7).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(8).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(9).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(10).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(11).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(12).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(13).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(14).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(15).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Custom names for label column 3 are matched with the same one-character
                    ' trim.
                    Case Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(16).FormattedValue
                    Case Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(17).FormattedValue
                    Case Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(18).FormattedValue
                    Case Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(19).FormattedValue
                    Case "Gruppo Provv."
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(20).FormattedValue
                End Select

                'Riga 5
                Select Case TipoColonnaRiga5.Text
                    ' Fifth selector, TipoColonnaRiga5, filling label column 4. This is the last
                    ' text column the emptiness check looks at.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(0).FormattedValue
                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(1).FormattedValue
                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(2).FormattedValue
                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(3).FormattedValue
                    ' The computed price for label column 4 uses the same pairing and FormatNumber
                    ' precision as the other lines.
                    Case "PrezzoAcquisto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoAcquistoii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(5).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(21).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(6).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita1ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(7).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(22).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(8).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita2ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(9).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(23).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(10).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita3ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(11).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(24).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(12).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita4ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(13).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(25).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(14).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    Case "PrezzoVendita5ii"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(CalcolaSconto(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(15).FormattedValue), ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(26).FormattedValue), 0), g_DecimaliPrezzo)
                    ' Custom fields for label column 4 read source columns 16 to 19 in the same
                    ' order.
                    Case Mid(g_NomeCampo1Articolo, 1, Len(g_NomeCampo1Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(16).FormattedValue
                    Case Mid(g_NomeCampo2Articolo, 1, Len(g_NomeCampo2Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(17).FormattedValue
                    Case Mid(g_NomeCampo3Articolo, 1, Len(g_NomeCampo3Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(18).FormattedValue
                    Case Mid(g_NomeCampo4Articolo, 1, Len(g_NomeCampo4Articolo) - 1)
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(19).FormattedValue
                    ' "Gruppo Provv." fills label column 4 from source column 20.
                    Case "Gruppo Provv."
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(20).FormattedValue
                End Select

                ' Column 5 is set to "1" for every added row, whatever the source holds. The
                ' emptiness check below skips column 5, so this value alone never keeps a row.
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(5).Value = "1"

                ' Column 6 is filled only when TipoColonnaBarcode reads exactly "Barcode"; any
                ' other text leaves it unset.
                If TipoColonnaBarcode.Text = "Barcode" Then
                    ' Source column 27 is passed to
                    ' EstrapolaPrimoCodiceInCodiciAggiuntiviArticolo, and its result goes into
                    ' label column 6.
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).Value = EstrapolaPrimoCodiceInCodiciAggiuntiviArticolo(Griglia.Rows(i).Cells(27).FormattedValue)
                End If

                ' The row is dropped only when label columns 0 to 4 and column 6 all show empty
                ' text. A barcode alone is enough to keep it. And, not AndAlso, is used here, so
                ' all six cells are read even after one is found non-empty.
                If GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).FormattedValue = "" And GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).FormattedValue = "" Then
                    ' Removing at RowCount - 2 drops the row just built, because it still sits
                    ' right above the new-row line. The next source row then adds a fresh one in
                    ' the same place.
                    GrigliaEtichette.Rows.RemoveAt(GrigliaEtichette.RowCount - 2)
                End If

            End If

        Next

        ' After all rows are added, focus moves to the label grid, undoing the cleared current
        ' cell used during insertion.
        GrigliaEtichette.Focus()
        ' Item takes the column first, then the row, so this selects column 0 of the last row,
        ' which is the trailing new-row line. It needs at least one row, and that line provides
        ' it.
        GrigliaEtichette.CurrentCell = GrigliaEtichette.Item(0, GrigliaEtichette.RowCount - 1)
    End Sub

End Class
