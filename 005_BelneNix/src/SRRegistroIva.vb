''' <summary>
''' Prints every row of TabellaStampa as an IVA register report. When the report starts, it binds a
''' data reader as its source. Each detail row then toggles a divider line and reformats two amount
''' columns.
''' </summary>
Public Class SRRegistroIva

    Private sqlString As String
    Private reader As System.Data.OleDb.OleDbDataReader
    Private i As Integer

    Private Sub StampaGenericaV_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        sqlString = "Select * FROM TabellaStampa "
        Dim cmdL As New OleDb.OleDbCommand(sqlString, ConnessioneDBL)
        ' The reader is kept in a field and handed to the report, which pulls its rows in a single
        ' forward pass.
        reader = cmdL.ExecuteReader
        Me.DataSource = reader
    End Sub

    Private Sub PageHeader1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub Detail1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' The divider appears only on rows whose first column has text.
        If Colonna1.Text <> "" Then
            LineaDivisoria.Visible = True
        Else
            LineaDivisoria.Visible = False
        End If


        ' The text is turned back into a number and shown with g_DecimaliValuta decimals, so with
        ' 2 decimals and an en-US culture, 1234.5 prints as 1,234.50.
        Colonna3.Text = FormatNumber(ConvertiInNumero(Colonna3.Text), g_DecimaliValuta)

        Colonna4.Text = FormatNumber(ConvertiInNumero(Colonna4.Text), g_DecimaliValuta)


    End Sub

    Private Sub PageFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

    End Sub
End Class
