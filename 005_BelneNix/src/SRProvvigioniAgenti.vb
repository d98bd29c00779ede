' Prints the lines of one document that carry a nonzero agent commission percentage. At report
' start it opens a MySQL connection with the global connection string, queries those lines and
' binds the open data reader as the report's data source. The connection stays open for the whole
' run, and ReportEnd closes it. Each detail row reformats its numeric fields with the global
' decimal settings.
Imports MySql.Data.MySqlClient
Public Class SRProvvigioniAgenti
    Dim sqlString As String
    Dim reader As MySqlDataReader
    Dim ConnessioneDBTMP As New MySqlConnection
    Dim i As Integer
    Dim TotaleDareTMP, TotalePagatoTMP, TotaleDaPagareTMP As Double

    Private Sub SRProvvigioniAgenti_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ' The reader needs this connection open while the report pulls rows from it, so the
        ' connection is only closed in ReportEnd.
        ConnessioneDBTMP.Open()


        ' Val yields 0 for empty or non-numeric text, so the query then filters on IndiceDocumento
        ' = 0. Ordering by Indice keeps the rows in document line order.
        sqlString = "Select * FROM TabellaRighe WHERE IndiceDocumento = " & Val(IndiceDocumento.Value) & " and PercentualeProvvigioneAgente <> 0 "
        sqlString = sqlString & " ORDER BY Indice"
        Dim commandTmp As New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = commandTmp.ExecuteReader()

        Me.DataSource = reader

    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format


    End Sub


    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' Zero values print as blank instead of a formatted zero; for example, a quantity of "0"
        ' becomes "".
        If ConvertiInNumero(Me.Qta.Text) <> 0 Then
            Me.Qta.Text = FormatNumber(ConvertiInNumero(Me.Qta.Text), g_DecimaliQta)
        Else
            Me.Qta.Text = ""
        End If
        If ConvertiInNumero(Me.PrezzoUnitario.Text) <> 0 Then
            Me.PrezzoUnitario.Text = FormatNumber(ConvertiInNumero(Me.PrezzoUnitario.Text), g_DecimaliPrezzo)
        Else
            Me.PrezzoUnitario.Text = ""
        End If
        If ConvertiInNumero(Me.PrezzoTotale.Text) <> 0 Then
            Me.PrezzoTotale.Text = FormatNumber(ConvertiInNumero(Me.PrezzoTotale.Text), g_DecimaliValuta)
        Else
            Me.PrezzoTotale.Text = ""
        End If
        If ConvertiInNumero(Me.ProvvigioneAgente.Text) <> 0 Then
            Me.ProvvigioneAgente.Text = FormatNumber(ConvertiInNumero(Me.ProvvigioneAgente.Text), g_DecimaliValuta)
        Else
            Me.ProvvigioneAgente.Text = ""
        End If
        If ConvertiInNumero(Me.PercentualeProvvigioneAgente.Text) <> 0 Then
            ' The percentage is shown as a plain converted number, with no fixed count of
            ' decimals.
            Me.PercentualeProvvigioneAgente.Text = ConvertiInNumero(Me.PercentualeProvvigioneAgente.Text)
        Else
            Me.PercentualeProvvigioneAgente.Text = ""
        End If


    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format


    End Sub
End Class
