' Sets each Griglia row's column-3 image by whether its column-0 number appears in column 2 of any
' GrigliaAllegati row.
Imports System.Drawing.Printing
Imports System.Convert
Imports System.Globalization.CultureInfo
Partial Public Class F_SchedaAutomezzo
    Inherits System.Windows.Forms.Form

    Public Sub InserisciImmagineAllegato()
        Dim ControlloLettura As Boolean
        For i = 0 To Griglia.RowCount - 1
            ControlloLettura = False
            For j = 0 To GrigliaAllegati.RowCount - 1
                ' Val compares numbers parsed from the displayed text, so "7" and "007" match, and
                ' blank or non-numeric cells both count as 0 and match each other.
                If Val(Griglia.Rows(i).Cells(0).FormattedValue) = Val(GrigliaAllegati.Rows(j).Cells(2).FormattedValue) Then
                    ControlloLettura = True
                    ' The first match is enough, so the inner search stops early.
                    Exit For
                End If
            Next
            If ControlloLettura = True Then
                Griglia.Rows(i).Cells(3).Value = ImmagineAllegato.Image
            Else
                ' Rows with no match get the blank image.
                Griglia.Rows(i).Cells(3).Value = ImmagineAllegatoBianca.Image
            End If
        Next

    End Sub

End Class
