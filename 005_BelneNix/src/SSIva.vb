' Prints the VAT breakdown rows for the document open in F_Documenti. ReportStart opens a
' dedicated connection, binds a data reader over that document's rows as the DataSource, and shows
' or hides the group headers from the document's totals-section parameter. Each detail row then
' gets its print wording and formatted amounts. ReportEnd closes the connection once the reader
' has been used.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data.MySqlClient

Public Class SSIva
    Dim sqlString As String
    Dim reader As MySqlDataReader
    Dim ConnessioneDBTMP As New MySqlConnection


    ''' <summary>
    ''' The reader bound as DataSource depends on this connection, so the connection is closed only
    ''' here, after every row has been printed.
    ''' </summary>
    Private Sub SSIva_ReportEnd(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportEnd
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaGenericaV_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()
        ' Val keeps only the leading number of the index text, so empty text gives 0.
        sqlString = "Select * FROM TabellaIvaDelDocumento where IndiceDocumento = " & Val(F_Documenti.Indice.Text)


        Dim command As MySqlCommand = New MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = command.ExecuteReader()

        Me.DataSource = reader

        ' In "Semplificato" mode GroupHeader2 is always shown and GroupHeader1 only when a payment
        ' is filled in; in any other mode both are hidden.
        If TrovaParametriDocumento(F_Documenti.CodiceDocumento.Text, "SezioneTotaliInStampa") = "Semplificato" Then
            If Trim(F_Documenti.Pagamento.Text) <> "" Then
                Pagamento.Text = "Pagamento: " + F_Documenti.Pagamento.Text
                GroupHeader1.Visible = True
            Else
                GroupHeader1.Visible = False
            End If
            GroupHeader2.Visible = True
        Else
            GroupHeader1.Visible = False
            GroupHeader2.Visible = False
        End If
    End Sub
  
    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' The customer's own VAT wording is used only when it is set and the customer's VAT code
        ' equals this row's code; otherwise the wording comes from the code lookup.
        If F_Documenti.DicituraIvaAnagrafica <> "" And F_Documenti.CodiceIvaAnagrafica = CodiceIva.Text Then
            DicituraInStampa.Text = F_Documenti.DicituraIvaAnagrafica
        Else
            DicituraInStampa.Text = TrovaDicituraInStampaCodiceIva(CodiceIva.Text)
        End If
        ' The bound text is parsed back to a number and reprinted with g_DecimaliValuta decimals
        ' plus the euro sign.
        ImportoIva.Text = FormatNumber(ConvertiInNumero(ImportoIva.Text), g_DecimaliValuta) + " €"
        ImponibileIva.Text = FormatNumber(ConvertiInNumero(ImponibileIva.Text), g_DecimaliValuta) + " €"
    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub
End Class
