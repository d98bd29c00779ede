' Keeps a per-row flag in grid column 5 that a click on that cell toggles, and checks the flagged
' instalments against the selected invoice in the XML tree. CoerenzaSelezioneScadenze picks the
' invoice at the one-based position typed in IndiceFattureInXml, sums column 4 of the flagged rows
' and returns "Coerente", "Nessuna Selezione" or "Non Coerente". Column 5 is the state the two
' methods share.
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography

Partial Public Class F_ImportazioneDocumentiXML
    Inherits System.Windows.Forms.Form

    Private Sub Griglia_Click(sender As Object, e As EventArgs) Handles Griglia.Click
        ' Any runtime error, such as having no current row, is skipped, so the click simply does
        ' nothing.
        On Error Resume Next
        'Verifico se esiste la colonna
        If Griglia.ColumnCount <= 1 Then Exit Sub

        Dim p As Point = Griglia.CurrentCellAddress
        'ulteriore verifica sulla colonna
        If p.X = 5 Then
            ' An empty cell does not equal True here, so the first click on it sets it to True.
            If Griglia.Rows.Item(Griglia.CurrentRow.Index).Cells(5).Value = True Then
                Griglia.Rows.Item(Griglia.CurrentRow.Index).Cells(5).Value = False
            Else
                Griglia.Rows.Item(Griglia.CurrentRow.Index).Cells(5).Value = True
            End If
        End If

        On Error GoTo 0
    End Sub

    Function CoerenzaSelezioneScadenze() As String

        Dim Condizione As Boolean
        Dim Rigo As Integer
        Dim ImportoRate As Double
        Dim ImportoTotaleDocumento As Double

        Dim nodes As TreeNode() = TreeView1.Nodes.Find("FatturaElettronicaBody", True)

        CoerenzaSelezioneScadenze = "Coerente"

        Condizione = False

        For k = 0 To nodes.Length - 1

            ' Val of non-numeric text gives 0, so k would have to be -1, no invoice matches, and
            ' the result stays "Coerente".
            If k = Val(IndiceFattureInXml.Text) - 1 Then

                ' Without an ImportoTotaleDocumento node the total stays 0, so the check at the
                ' end is skipped.
                If nodes(k).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes.Contains(nodes(k).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("ImportoTotaleDocumento")) = True Then ImportoTotaleDocumento = ConvertiInNumero(ConvertiImportoXMLInNormale(nodes(k).Nodes("DatiGenerali").Nodes("DatiGeneraliDocumento").Nodes("ImportoTotaleDocumento").Nodes(0).Text))

                For Rigo = 0 To Griglia.RowCount - 1
                    If Griglia.Rows(Rigo).Cells(5).Value = True Then
                        ImportoRate = ImportoRate + ConvertiInNumero(Griglia.Rows(Rigo).Cells(4).FormattedValue)
                        Condizione = True
                    End If
                Next Rigo

                If Condizione = False Then
                    CoerenzaSelezioneScadenze = "Nessuna Selezione"
                    Exit Function
                End If

                If ImportoTotaleDocumento > 0 Then
                    ' Flagged 60.50 and 40.00 give 100.50, which is above a 100.00 total, so the
                    ' result is "Non Coerente"; a sum equal to the total passes.
                    Condizione = Math.Round(ImportoRate, 2, MidpointRounding.AwayFromZero) > Math.Round(ImportoTotaleDocumento, 2, MidpointRounding.AwayFromZero)
                    If Condizione = True Then
                        CoerenzaSelezioneScadenze = "Non Coerente"
                        Exit Function
                    End If
                End If
            End If
        Next
        Return CoerenzaSelezioneScadenze

    End Function


End Class
