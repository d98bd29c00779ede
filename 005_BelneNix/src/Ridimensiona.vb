''' <summary>
''' Resizes a form so its larger share of the screen's working area becomes a chosen percentage,
''' keeping its proportions. RidimensionaForm derives one scale factor and applies it through
''' Form.Scale. If asked, it passes the same factor to a recursive walk that rebuilds each control's
''' font at the scaled size.
''' </summary>
Module Ridimensiona


    Public Sub RidimensionaForm(ByRef F As Form, ByVal RiempimentoPercentuale As Integer, ByVal RidimensionaFont As Boolean)
        Dim schermo As Screen = Screen.FromRectangle(F.Bounds)
        Dim sa As Rectangle = schermo.WorkingArea

        Dim altSchermo As Integer = sa.Height
        Dim larSchermo As Integer = sa.Width

        Dim altForm As Integer = F.Height
        Dim larForm As Integer = F.Width

        Dim rapportoForm As Double = larForm / altForm

        Dim altProporzionale As Double = altForm / altSchermo
        Dim larProporzionale As Double = larForm / larSchermo

        ' The dimension that already fills more of the screen sets the factor, so neither side
        ' overflows the target; ties use height.
        Dim autoScalaAltezza As Boolean = altProporzionale >= larProporzionale

        Dim fattoreScalatura As Single

        Dim dimensioneNuovaForm As SizeF


        'determino il fattore moltiplicativo, come rapporto tra le dimensioni del form e quelle dello schermo
        If autoScalaAltezza Then
            ' Example: an 800x600 form on a 1600x900 area at 90 gives height share 0.667, factor
            ' 1.35 and new height 810, which is 90% of 900.
            fattoreScalatura = RiempimentoPercentuale / (altProporzionale * 100)
        Else
            fattoreScalatura = RiempimentoPercentuale / (larProporzionale * 100)
        End If

        dimensioneNuovaForm = New SizeF(fattoreScalatura, fattoreScalatura)

        F.Scale(dimensioneNuovaForm)

        If RidimensionaFont Then ApplicaRidimensionamentoAiFont(F, fattoreScalatura)

    End Sub

    Private Sub ApplicaRidimensionamentoAiFont(ByRef F As Form, ByVal K As Single)

        For Each Ctrl As Control In F.Controls
            CambiaFontDelControllo(Ctrl, K)
        Next


    End Sub

    Private Sub CambiaFontDelControllo(ByRef C As Control, ByVal K As Single)
        Dim nuovoFont As Font

        ' The size is multiplied by K while family, style and unit stay the same. The loop below
        ' carries this into nested containers.
        nuovoFont = New Font(C.Font.FontFamily, C.Font.Size * K, C.Font.Style, C.Font.Unit)

        C.Font = nuovoFont

        For Each elemento As Control In C.Controls
            CambiaFontDelControllo(elemento, K)
        Next
    End Sub

End Module
