''' <summary>
''' Report layout that hides the Pagine control when the PagineTotali text reads 1, checking once at
''' report start and again before each page footer prints, so visibility follows the value at that
''' moment.
''' </summary>
Public Class StampaCondizioniAllegate_JalteTor

    Dim sqlString As String

    Private Sub PageFooter1_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.BeforePrint
        ' Val reads only the leading number of the text, so empty or non-numeric text gives 0 and
        ' keeps Pagine visible.
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If

    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        If Val(PagineTotali.Text) = 1 Then
            Pagine.Visible = False
        Else
            Pagine.Visible = True
        End If
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub
End Class
