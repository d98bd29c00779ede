' Event handlers for the filter controls of a repair-intervention list; every filter reset,
' selection change or calendar pick ends by calling AggiornaGriglia to reload the grid. The two
' date boxes, DalIntervento and AlIntervento, each have a label that works as a placeholder: it
' shows only while the box is empty and not focused, and clicking it opens F_Calendario. The date
' is passed to and from that dialog through the shared global g_DataSelezionata.
Imports BelneNix.FunzioniGenerali
Imports BelneNix.DichiarazioniGenerali
Partial Public Class F_ElencoInterventiRiparazioni
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears both article filters before one refresh, so the grid is reloaded once, not per field.
    ''' </summary>
    Private Sub ResetCorpoDocumento_Click(sender As Object, e As EventArgs) Handles ResetCorpoDocumento.Click
        CodiceArticolo.Text = ""
        DescrizioneArticolo.Text = ""
        AggiornaGriglia()
    End Sub

    Private Sub Incaricato_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Incaricato.SelectedIndexChanged
        AggiornaGriglia()
    End Sub

    Private Sub ResetDateIntervento_Click(sender As Object, e As EventArgs) Handles ResetDateIntervento.Click
        DalIntervento.Text = ""
        AlIntervento.Text = ""
        AggiornaGriglia()
    End Sub

    Private Sub LabelDalIntervento_Click(sender As Object, e As EventArgs) Handles LabelDalIntervento.Click
        ' Any runtime error in the dialog or refresh is skipped, so focus is still restored at the
        ' end.
        On Error Resume Next
        ' Seeds the dialog with the current text; the dialog writes its result back into the same
        ' global.
        g_DataSelezionata = DalIntervento.Text
        F_Calendario.ShowDialog()
        ' An empty result keeps the existing date, yet the grid is still refreshed.
        If g_DataSelezionata = "" Then
        Else
            DalIntervento.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        DalIntervento.Focus()
        On Error GoTo 0
    End Sub

    Private Sub DalIntervento_GotFocus(sender As Object, e As EventArgs) Handles DalIntervento.GotFocus
        LabelDalIntervento.Visible = False
        If DalIntervento.Text <> "" Then DalIntervento.SelectAll()
    End Sub

    Private Sub DalIntervento_LostFocus(sender As Object, e As EventArgs) Handles DalIntervento.LostFocus
        If DalIntervento.Text = "" Then
            LabelDalIntervento.Visible = True
        Else
            LabelDalIntervento.Visible = False
        End If
        ' The typed text is normalised by ConvertiInData and then blanked if IsDateCris rejects
        ' it; blanking fires TextChanged, which decides label visibility again. This handler does
        ' not refresh the grid.
        DalIntervento.Text = ConvertiInData(DalIntervento.Text)
        If IsDateCris(DalIntervento.Text) = False Then
            DalIntervento.Text = ""
        End If
    End Sub

    Private Sub DalIntervento_TextChanged(sender As Object, e As EventArgs) Handles DalIntervento.TextChanged
        ' Checking Focused keeps the placeholder hidden while the user is clearing the box.
        If DalIntervento.Text = "" And DalIntervento.Focused = False Then
            LabelDalIntervento.Visible = True
        Else
            LabelDalIntervento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the DalIntervento handlers above for the upper bound of the date range.
    ''' </summary>
    Private Sub LabelAlIntervento_Click(sender As Object, e As EventArgs) Handles LabelAlIntervento.Click
        On Error Resume Next
        g_DataSelezionata = AlIntervento.Text
        F_Calendario.ShowDialog()
        If g_DataSelezionata = "" Then
        Else
            AlIntervento.Text = g_DataSelezionata
        End If
        AggiornaGriglia()
        AlIntervento.Focus()
        On Error GoTo 0
    End Sub

    Private Sub AlIntervento_GotFocus(sender As Object, e As EventArgs) Handles AlIntervento.GotFocus
        LabelAlIntervento.Visible = False
        If AlIntervento.Text <> "" Then AlIntervento.SelectAll()
    End Sub

    Private Sub AlIntervento_LostFocus(sender As Object, e As EventArgs) Handles AlIntervento.LostFocus
        If AlIntervento.Text = "" Then
            LabelAlIntervento.Visible = True
        Else
            LabelAlIntervento.Visible = False
        End If
        AlIntervento.Text = ConvertiInData(AlIntervento.Text)
        If IsDateCris(AlIntervento.Text) = False Then
            AlIntervento.Text = ""
        End If
    End Sub

    Private Sub AlIntervento_TextChanged(sender As Object, e As EventArgs) Handles AlIntervento.TextChanged
        If AlIntervento.Text = "" And AlIntervento.Focused = False Then
            LabelAlIntervento.Visible = True
        Else
            LabelAlIntervento.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Export is delegated entirely to EsportaExcel.
    ''' </summary>
    Private Sub Esporta_Click(sender As Object, e As EventArgs) Handles Esporta.Click
        EsportaExcel()
    End Sub

End Class
