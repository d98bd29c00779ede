' Copies rows from the document grid Griglia into the label grid GrigliaEtichette, making one
' label row per source row whose column 1 is not blank. The controls TipoColonnaRiga1 to
' TipoColonnaRiga5 each choose which source column fills label cells 0 to 4. TipoColonnaBarcode
' chooses how cell 6 is filled, and cell 5 is copied from source column 9. Each label row is
' written at RowCount - 2 right after it is added, and is removed again if all its text and
' barcode cells come out empty. Afterwards focus moves to the last row of the label grid.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient
Imports ActiveReports.Export.Pdf.Section
Imports System.Web

Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends to whatever GrigliaEtichette already holds without clearing it, so running it twice
    ''' produces each label twice. By the Case labels, the source columns read are: 0 code, 1
    ''' description, 2 UM, 3 price, 4 total, 5 CodiceIVA, 6 the article identifier, 7 Lotto and 8
    ''' ScadenzaLotto, while 9 is copied unchanged into cell 5.
    ''' </summary>
    Sub InserisciRigheDocumento()
        For i As Integer = 0 To Griglia.RowCount - 1

            ' Column 1 is the column the Descrizione choice reads. A source row whose column 1 is
            ' blank or only spaces gets no label, even when its code is filled.
            If Trim(Griglia.Rows(i).Cells(1).FormattedValue) <> "" Then
                ' Rows.Add inserts above the grid's last row, which the code treats as the new-row
                ' placeholder. That is why every write below targets RowCount - 2 rather than
                ' RowCount - 1.
                GrigliaEtichette.Rows.Add()
                ' Under Mono the added row takes the current cell and its editor, which would overwrite
                ' the first value when it closes: it is closed first.
                GrigliaEtichette.CurrentCell = Nothing

                'PRIMA RIGA ETICHETTA

                Select Case TipoColonnaRiga1.Text

                    ' When no Case matches, including an empty choice, cell 0 stays empty. Cases
                    ' are tried in order, so if g_NomeCodiceIdentificativoArticolo equals one of
                    ' the fixed labels above it, the earlier branch wins and column 6 is never
                    ' read here.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(0).FormattedValue

                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(1).FormattedValue

                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(2).FormattedValue

                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(5).FormattedValue

                    Case "Prezzo"
                        ' The price is converted to a number and reformatted with g_DecimaliPrezzo
                        ' decimals. For example, 3.5 with two decimals becomes 3.50 in the current
                        ' culture's format.
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(3).FormattedValue), g_DecimaliPrezzo)

                    Case "Totale"
                        ' The total uses g_DecimaliValuta rather than the price decimals, so the
                        ' two can show a different number of digits on the same label.
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), g_DecimaliValuta)

                    Case "Lotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(7).FormattedValue

                    Case "ScadenzaLotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(8).FormattedValue

                    Case g_NomeCodiceIdentificativoArticolo
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(i).Cells(6).FormattedValue

                End Select

                'SECONDA RIGA ETICHETTA

                Select Case TipoColonnaRiga2.Text

                    ' Same mapping as the first line, written to cell 1. Choosing the same column
                    ' for two lines simply repeats the value on both.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(0).FormattedValue

                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(1).FormattedValue

                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(2).FormattedValue

                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(5).FormattedValue

                    Case "Prezzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(3).FormattedValue), g_DecimaliPrezzo)

                    Case "Totale"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), g_DecimaliValuta)

                    Case "Lotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(7).FormattedValue

                    Case "ScadenzaLotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(8).FormattedValue

                    Case g_NomeCodiceIdentificativoArticolo
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(i).Cells(6).FormattedValue

                End Select

                'TERZA RIGA ETICHETTA

                Select Case TipoColonnaRiga3.Text

                    ' Third line, written to cell 2, with the same column choices and formatting
                    ' as above.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(0).FormattedValue

                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(1).FormattedValue

                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(2).FormattedValue

                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(5).FormattedValue

                    Case "Prezzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(3).FormattedValue), g_DecimaliPrezzo)

                    Case "Totale"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), g_DecimaliValuta)

                    Case "Lotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(7).FormattedValue

                    Case "ScadenzaLotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(8).FormattedValue

                    Case g_NomeCodiceIdentificativoArticolo
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(i).Cells(6).FormattedValue

                End Select

                'QUARTA RIGA ETICHETTA

                Select Case TipoColonnaRiga4.Text

                    ' Fourth line, written to cell 3, with the same column choices and formatting
                    ' as above.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(0).FormattedValue

                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(1).FormattedValue

                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(2).FormattedValue

                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(5).FormattedValue

                    Case "Prezzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(3).FormattedValue), g_DecimaliPrezzo)

                    Case "Totale"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), g_DecimaliValuta)

                    Case "Lotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(7).FormattedValue

                    Case "ScadenzaLotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(8).FormattedValue

                    Case g_NomeCodiceIdentificativoArticolo
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(i).Cells(6).FormattedValue

                End Select

                'QUINTA RIGA ETICHETTA

                Select Case TipoColonnaRiga5.Text

                    ' Fifth line, written to cell 4, which is the last of the five text cells
                    ' checked by the emptiness test below.
                    Case "Codice"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(0).FormattedValue

                    Case "Descrizione"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(1).FormattedValue

                    Case "UM"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(2).FormattedValue

                    Case "CodiceIVA"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(5).FormattedValue

                    Case "Prezzo"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(3).FormattedValue), g_DecimaliPrezzo)

                    Case "Totale"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = FormatNumber(ConvertiInNumeroPerDB(Griglia.Rows(i).Cells(4).FormattedValue), g_DecimaliValuta)

                    Case "Lotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(7).FormattedValue

                    Case "ScadenzaLotto"
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(8).FormattedValue

                    Case g_NomeCodiceIdentificativoArticolo
                        GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(i).Cells(6).FormattedValue

                End Select

                ' Column 9 is copied with no choice involved. Cell 5 is left out of the emptiness
                ' test below, so a value here alone cannot keep a row.
                GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(5).Value = Griglia.Rows(i).Cells(9).FormattedValue

                ' If TipoColonnaBarcode holds neither "Barcode" nor the identifier name, cell 6
                ' stays empty. Both tests run, so if g_NomeCodiceIdentificativoArticolo equals
                ' "Barcode", the lookup below overwrites the identifier.
                If TipoColonnaBarcode.Text = g_NomeCodiceIdentificativoArticolo Then
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).Value = Griglia.Rows(i).Cells(6).FormattedValue
                End If

                If TipoColonnaBarcode.Text = "Barcode" Then
                    ' The barcode is looked up from the article code in source column 0 rather
                    ' than taken from the document row.
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).Value = TrovaCodiceABarreArticolo(Griglia.Rows(i).Cells(0).FormattedValue)
                End If

                ' A row whose five text cells and barcode all came out empty is removed, for
                ' example when all five choices are blank and no barcode type is chosen. RowCount
                ' - 2 still points to that row because nothing has been added since.
                If (GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).FormattedValue = "") And (GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).FormattedValue = "") And (GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).FormattedValue = "") And (GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).FormattedValue = "") And (GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).FormattedValue = "") And (GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).FormattedValue = "") Then
                    GrigliaEtichette.Rows.RemoveAt(GrigliaEtichette.RowCount - 2)
                End If

            End If

        Next

        ' The grid gets focus and the current cell moves to column 0 of the last row, below the
        ' labels just added. This leaves the cursor where a further label would be typed.
        GrigliaEtichette.Focus()
        GrigliaEtichette.CurrentCell = GrigliaEtichette.Item(0, GrigliaEtichette.RowCount - 1)

    End Sub


End Class
