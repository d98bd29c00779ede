''' <summary>
''' Fills a report with four identical copies of a sender block and a recipient block. When the
''' report starts it opens its own database connection and binds a reader on the configuration row
''' with index 1 as the data source. When the report ends it closes that connection. Each time the
''' page header is formatted, sender details are read from the first configuration row through the
''' shared application connection, and recipient lines are copied from global settings. The shared
''' connection must already be open when the header is formatted.
''' </summary>
Public Class StampaEtichettaPacco4

    Dim sqlString As String
    ''' <summary>
    ''' Kept at class level so the reader bound as the data source stays reachable for the whole
    ''' report run.
    ''' </summary>
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    ''' <summary>
    ''' The report owns this connection: ReportStart opens it and ReportEnd closes it, so it stays
    ''' open while the bound reader is read.
    ''' </summary>
    Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection

    Private Sub StampaEtichettaPacco_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' Closing the connection also releases the reader that ReportStart bound as the data
        ' source.
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaEtichettaPacco_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        On Error Resume Next
        If g_StampaLogoMittenteEtichettePacchi = True Then
        End If
        If g_StampaLogoMittenteEtichettePacchi = True Then
        End If
        If g_StampaLogoMittenteEtichettePacchi = True Then
        End If
        If g_StampaLogoMittenteEtichettePacchi = True Then
        End If
        ' Errors were suppressed only for the preceding block; from here a failure to open or
        ' query raises normally.
        On Error GoTo 0
        ConnessioneDBTMP.ConnectionString = DichiarazioniGenerali.g_StringaConnessioneDB
        ConnessioneDBTMP.Open()
        sqlString = "Select * FROM TabellaConfigurazioni WHERE Indice = 1 "
        Dim CMD As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = CMD.ExecuteReader
        ' The live reader is the data source, so the connection must not be closed before
        ' ReportEnd.
        Me.DataSource = reader
    End Sub


    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        Dim comando As New MySql.Data.MySqlClient.MySqlCommand
        Dim reader As MySql.Data.MySqlClient.MySqlDataReader

        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        comando.CommandText = g_Comando
        ' Uses the shared ConnessioneDB rather than this report's own connection, so that
        ' connection must already be open when the header is formatted.
        comando.Connection = ConnessioneDB
        reader = comando.ExecuteReader
        ' Only the first returned row is used, and the same values fill all four sender blocks.
        ' For example, Cap "20100", Comune "Milano" and Provincia "MI" produce "20100 Milano
        ' (MI)".
        If reader.HasRows Then
            reader.Read()
            Intestazione_RagioneSociale.Text = reader("RagioneSociale")
            Intestazione_Riga1.Text = reader("Indirizzo")
            Intestazione_Riga2.Text = reader("Cap") & " " & reader("Comune") & " (" & reader("Provincia") & ")"
            Intestazione_Riga3.Text = reader("Nazione")
            Intestazione_RagioneSociale2.Text = reader("RagioneSociale")
            Intestazione_Riga12.Text = reader("Indirizzo")
            Intestazione_Riga22.Text = reader("Cap") & " " & reader("Comune") & " (" & reader("Provincia") & ")"
            Intestazione_Riga32.Text = reader("Nazione")
            Intestazione_RagioneSociale3.Text = reader("RagioneSociale")
            Intestazione_Riga13.Text = reader("Indirizzo")
            Intestazione_Riga23.Text = reader("Cap") & " " & reader("Comune") & " (" & reader("Provincia") & ")"
            Intestazione_Riga33.Text = reader("Nazione")
            Intestazione_RagioneSociale4.Text = reader("RagioneSociale")
            Intestazione_Riga14.Text = reader("Indirizzo")
            Intestazione_Riga24.Text = reader("Cap") & " " & reader("Comune") & " (" & reader("Provincia") & ")"
            Intestazione_Riga34.Text = reader("Nazione")

        End If
        ' The reader is closed before leaving, because a MySQL connection allows only one open
        ' reader at a time and the shared connection is used elsewhere.
        reader.Close()

        RagioneSocialeDestinatario.Text = DichiarazioniGenerali.g_RagioneSocialeEtichettePacchi
        Riga1Destinatario.Text = DichiarazioniGenerali.g_Riga1EtichettePacchi
        Riga2Destinatario.Text = DichiarazioniGenerali.g_Riga2EtichettePacchi
        ' The third recipient line is written only when notes printing is enabled. Otherwise it is
        ' cleared so that no earlier text is left on the label.
        If DichiarazioniGenerali.g_StampaNoteEtichettePacchi Then
            Riga3Destinatario.Text = DichiarazioniGenerali.g_Riga3EtichettePacchi
        Else
            Riga3Destinatario.Text = ""
        End If

        RagioneSocialeDestinatario2.Text = DichiarazioniGenerali.g_RagioneSocialeEtichettePacchi
        Riga1Destinatario2.Text = DichiarazioniGenerali.g_Riga1EtichettePacchi
        Riga2Destinatario2.Text = DichiarazioniGenerali.g_Riga2EtichettePacchi
        If DichiarazioniGenerali.g_StampaNoteEtichettePacchi Then
            Riga3Destinatario2.Text = DichiarazioniGenerali.g_Riga3EtichettePacchi
        Else
            Riga3Destinatario2.Text = ""
        End If

        RagioneSocialeDestinatario3.Text = DichiarazioniGenerali.g_RagioneSocialeEtichettePacchi
        Riga1Destinatario3.Text = DichiarazioniGenerali.g_Riga1EtichettePacchi
        Riga2Destinatario3.Text = DichiarazioniGenerali.g_Riga2EtichettePacchi
        If DichiarazioniGenerali.g_StampaNoteEtichettePacchi Then
            Riga3Destinatario3.Text = DichiarazioniGenerali.g_Riga3EtichettePacchi
        Else
            Riga3Destinatario3.Text = ""
        End If

        RagioneSocialeDestinatario4.Text = DichiarazioniGenerali.g_RagioneSocialeEtichettePacchi
        Riga1Destinatario4.Text = DichiarazioniGenerali.g_Riga1EtichettePacchi
        Riga2Destinatario4.Text = DichiarazioniGenerali.g_Riga2EtichettePacchi
        If DichiarazioniGenerali.g_StampaNoteEtichettePacchi Then
            Riga3Destinatario4.Text = DichiarazioniGenerali.g_Riga3EtichettePacchi
        Else
            Riga3Destinatario4.Text = ""
        End If

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

End Class
