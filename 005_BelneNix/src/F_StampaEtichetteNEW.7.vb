Imports System.Drawing.Printing
Imports System.Net.Mail

Imports Ionic.Zip
Imports System.Data.OleDb

Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends label rows in the order of Griglia's rows. It never clears GrigliaEtichette first,
    ''' so calling it twice adds each record twice. The combos and the DichiarazioniGenerali names
    ''' must already hold their values, because they are read fresh for every source row.
    ''' </summary>
    Public Sub InserisciAnagrafiche()

        ' x is the index of the source row in Griglia.
        Dim x As Integer

        ' Walks every row of Griglia by index, from 0 to RowCount - 1. With zero rows the body
        ' never runs, and only the focus steps after the loop take effect.
        For x = 0 To Griglia.RowCount - 1

            ' Alfa holds the text of one combo at a time. It is overwritten for each of the five
            ' label lines within one iteration.
            Dim Alfa As String

            ' Source cell 0 holds the code tested here. A row whose formatted code is exactly
            ' CLIGEN jumps to Prossimo before any label row is added, so there is nothing to
            ' remove for it.
            If Griglia.Rows(x).Cells(0).FormattedValue = "CLIGEN" Then GoTo Prossimo

            ' The code relies on the grid keeping its empty new-entry row last, so that Rows.Add
            ' puts the new row just before it and RowCount - 2 reaches the row just added.
            ' Example: with one data row plus the new-entry row, RowCount is 2 before the call and
            ' 3 after it, and RowCount - 2 is 1, the added row.
            GrigliaEtichette.Rows.Add()
            ' Under Mono the added row takes the current cell and its editor, which would overwrite
            ' the first value when it closes: it is closed first.
            GrigliaEtichette.CurrentCell = Nothing

            Alfa = TipoColonnaRiga1.Text
            Select Case Alfa
                ' The thirteen fixed names map to source columns 0 to 12 in the order listed.
                ' Griglia's columns must keep that order, because inserting a column anywhere
                ' before index 21 would shift every mapping below it.
                Case "Codice"
                    ' FormattedValue copies the display text of the source cell rather than its
                    ' raw Value, so any formatting Griglia applies carries into the label.
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(0).FormattedValue
                Case "RagioneSociale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(1).FormattedValue
                Case "Cognome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(2).FormattedValue
                Case "Nome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(3).FormattedValue
                Case "Indirizzo"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(4).FormattedValue
                Case "Cap"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(5).FormattedValue
                Case "Comune"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(6).FormattedValue
                Case "Provincia"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(7).FormattedValue
                ' This is the only fixed name with spaces and punctuation. The combo text must
                ' match it exactly, spaces and parentheses included, to pick column 8.
                Case "Cap Comune (Pr.)"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(8).FormattedValue
                Case "TelefonoCasa"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(9).FormattedValue
                Case "TelefonoUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(10).FormattedValue
                Case "CellularePersonale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(11).FormattedValue
                Case "CellulareUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(12).FormattedValue
                ' The custom-field cases compare against each global name with its last character
                ' dropped: Mid(s, 1, Len(s) - 1) keeps characters 1 to Len - 1. Example: a stored
                ' name of 7 characters is matched by a combo text made of its first 6. Custom
                ' field 1 maps to column 13, and so on up to field 9 at column 21.
                Case Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(13).FormattedValue
                ' Because the first match wins, a trimmed custom name that equals a fixed name
                ' such as Nome never reaches its own case. That text picks the fixed column
                ' instead.
                Case Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(14).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(15).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(16).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(17).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(18).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(19).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(20).FormattedValue
                ' Column 21 is the highest source index read. Selecting custom field 9 therefore
                ' needs Griglia to have at least 22 columns.
                Case Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).Value = Griglia.Rows(x).Cells(21).FormattedValue

            End Select

            Alfa = TipoColonnaRiga2.Text
            Select Case Alfa
                Case "Codice"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(0).FormattedValue
                Case "RagioneSociale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(1).FormattedValue
                Case "Cognome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(2).FormattedValue
                Case "Nome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(3).FormattedValue
                Case "Indirizzo"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(4).FormattedValue
                Case "Cap"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(5).FormattedValue
                Case "Comune"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(6).FormattedValue
                Case "Provincia"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(7).FormattedValue
                Case "Cap Comune (Pr.)"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(8).FormattedValue
                Case "TelefonoCasa"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(9).FormattedValue
                Case "TelefonoUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(10).FormattedValue
                Case "CellularePersonale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(11).FormattedValue
                Case "CellulareUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(12).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(13).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(14).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(15).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(16).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(17).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(18).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(19).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(20).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).Value = Griglia.Rows(x).Cells(21).FormattedValue

            End Select

            Alfa = TipoColonnaRiga3.Text
            Select Case Alfa
                Case "Codice"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(0).FormattedValue
                Case "RagioneSociale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(1).FormattedValue
                Case "Cognome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(2).FormattedValue
                Case "Nome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(3).FormattedValue
                Case "Indirizzo"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(4).FormattedValue
                Case "Cap"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(5).FormattedValue
                Case "Comune"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(6).FormattedValue
                Case "Provincia"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(7).FormattedValue
                Case "Cap Comune (Pr.)"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(8).FormattedValue
                Case "TelefonoCasa"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(9).FormattedValue
                Case "TelefonoUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(10).FormattedValue
                Case "CellularePersonale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(11).FormattedValue
                Case "CellulareUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(12).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(13).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(14).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(15).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(16).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(17).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(18).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(19).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(20).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).Value = Griglia.Rows(x).Cells(21).FormattedValue

            End Select

            Alfa = TipoColonnaRiga4.Text
            Select Case Alfa
                Case "Codice"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(0).FormattedValue
                Case "RagioneSociale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(1).FormattedValue
                Case "Cognome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(2).FormattedValue
                Case "Nome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(3).FormattedValue
                Case "Indirizzo"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(4).FormattedValue
                Case "Cap"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(5).FormattedValue
                Case "Comune"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(6).FormattedValue
                Case "Provincia"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(7).FormattedValue
                Case "Cap Comune (Pr.)"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(8).FormattedValue
                Case "TelefonoCasa"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(9).FormattedValue
                Case "TelefonoUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(10).FormattedValue
                Case "CellularePersonale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(11).FormattedValue
                Case "CellulareUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(12).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(13).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(14).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(15).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(16).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(17).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(18).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(19).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(20).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).Value = Griglia.Rows(x).Cells(21).FormattedValue

            End Select

            Alfa = TipoColonnaRiga5.Text
            Select Case Alfa
                Case "Codice"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(0).FormattedValue
                Case "RagioneSociale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(1).FormattedValue
                Case "Cognome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(2).FormattedValue
                Case "Nome"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(3).FormattedValue
                Case "Indirizzo"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(4).FormattedValue
                Case "Cap"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(5).FormattedValue
                Case "Comune"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(6).FormattedValue
                Case "Provincia"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(7).FormattedValue
                Case "Cap Comune (Pr.)"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(8).FormattedValue
                Case "TelefonoCasa"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(9).FormattedValue
                Case "TelefonoUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(10).FormattedValue
                Case "CellularePersonale"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(11).FormattedValue
                Case "CellulareUfficio"
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(12).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo1Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo1Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(13).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo2Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo2Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(14).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo3Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo3Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(15).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo4Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo4Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(16).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo5Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo5Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(17).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo6Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo6Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(18).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo7Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo7Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(19).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo8Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo8Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(20).FormattedValue
                Case Mid(DichiarazioniGenerali.g_NomeCampo9Anagrafica, 1, Len(DichiarazioniGenerali.g_NomeCampo9Anagrafica) - 1)
                    GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).Value = Griglia.Rows(x).Cells(21).FormattedValue

            End Select

            ' Every added row gets the fixed text "1" in cell 5 before the emptiness test. The
            ' test below therefore leaves cell 5 out, since that cell would never be empty.
            GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(5).Value = "1"

            ' The row is dropped when the five line cells and cell 6 all format as empty strings.
            ' Cell 6 is not written by this method, so its content is whatever the new row holds.
            ' Example: a source row whose five chosen fields are all blank yields five empty cells
            ' and is removed, leaving the label grid as it was before this iteration. The operator
            ' is And, not AndAlso, so all six cells are read even after one is found non-empty.
            If GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(0).FormattedValue = "" And _
               GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(1).FormattedValue = "" And _
            GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(2).FormattedValue = "" And _
            GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(3).FormattedValue = "" And _
            GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(4).FormattedValue = "" And _
            GrigliaEtichette.Rows(GrigliaEtichette.RowCount - 2).Cells(6).FormattedValue = "" Then

                ' RowCount - 2 still points at the row just added, not at the trailing new-entry
                ' row. The next iteration's Add fills that same position again.
                GrigliaEtichette.Rows.RemoveAt(GrigliaEtichette.RowCount - 2)

            End If


' Prossimo is the GoTo target for skipped CLIGEN rows. It sits just before Next, so the loop
' carries on with the following source row.
Prossimo:


        Next

Fine:
        ' After the loop, focus moves to the label grid whether or not any rows were added.
        GrigliaEtichette.Focus()
        ' The indexer takes the column first and the row second, so this selects column 0 of the
        ' last row, the trailing new-entry row below the inserted labels.
        GrigliaEtichette.CurrentCell = GrigliaEtichette(0, GrigliaEtichette.RowCount - 1)


    End Sub


End Class
