''' <summary>
''' Date picker dialog that exchanges its date through the shared string g_DataSelezionata: loading
''' shows that date, Accetta writes the picked date back, and Cancella closes without changing it.
''' </summary>
Public Class F_Calendario
    Private Sub F_Calendario_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'icona form
        If g_IconaFormImposta Then Icon = g_IconaForm

        ' Falls back to today when the stored string fails IsDateCris.
        If IsDateCris(g_DataSelezionata) Then
            Calendario.SetDate(CDate(g_DataSelezionata))
        Else
            Calendario.SetDate(Now)
        End If
    End Sub

    Private Sub Cancella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancella.Click
        Me.Close()
    End Sub

    Private Sub Accetta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Accetta.Click
        ' Only the start of the selected range is kept, stored as a string in the current
        ' culture's date format.
        g_DataSelezionata = CStr(Calendario.SelectionRange.Start.Date)
        Me.Close()
    End Sub

End Class
