' Prints a parcel label: the sender block comes from the configuration table and the recipient
' block from global values set before printing. ReportStart optionally loads the company logo,
' opens a private connection and binds a reader on configuration row 1 as the data source. Each
' page header then fills the sender and recipient text. ReportEnd releases the logo and closes the
' private connection.
Option Strict Off
Option Explicit On

Partial Public Class StampaEtichettaPacco
    Inherits DataDynamics.ActiveReports.ActiveReport

    Dim sqlString As String
    Dim reader As MySql.Data.MySqlClient.MySqlDataReader
    Dim ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection

    Private Sub StampaEtichettaPacco_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        Logo.Image = Nothing
        Logo.Dispose()
        ConnessioneDBTMP.Close()
    End Sub

    Private Sub StampaEtichettaPacco_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Errors while loading the logo are ignored, so the label still prints without it; normal
        ' error handling resumes before the database work.
        On Error Resume Next
        If g_StampaLogoMittenteEtichettePacchi Then
            Logo.ResetImage()
            Logo.Image = g_LogoAzienda
            Logo.Size = New System.Drawing.Size(2, 1)
        End If
        On Error GoTo 0
        ConnessioneDBTMP.ConnectionString = g_StringaConnessioneDB
        ConnessioneDBTMP.Open()
        sqlString = "Select * FROM TabellaConfigurazioni WHERE Indice = 1 "

        Dim command As New MySql.Data.MySqlClient.MySqlCommand(sqlString, ConnessioneDBTMP)
        reader = command.ExecuteReader()
        Me.DataSource = reader


    End Sub

    Private Sub PageHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader1.Format
        Dim DBCmd As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand()
        Dim ReaderTMP As MySql.Data.MySqlClient.MySqlDataReader

        ' The shared g_Comando global is overwritten here.
        g_Comando = "Select * from TabellaConfigurazioni where indice > 0"
        DBCmd.CommandText = g_Comando
        ' This uses the shared ConnessioneDB rather than the private connection, so it must
        ' already be open with no other reader active on it.
        DBCmd.Connection = ConnessioneDB
        ReaderTMP = DBCmd.ExecuteReader()

        If g_StampaLogoMittenteEtichettePacchi Then
            Logo.Visible = True
            Logo.Left = -0.1
            Logo.Top = 0.6

        Else
            ' Without the logo, the sender lines are moved left to 0.25.
            Logo.Visible = False
            Intestazione_RagioneSociale.Left = 0.25
            Intestazione_Riga1.Left = 0.25
            Intestazione_Riga2.Left = 0.25
            Intestazione_Riga3.Left = 0.25
        End If


        ' Only the first row with indice > 0 is used; if none exists, the sender fields keep their
        ' design-time text.
        If ReaderTMP.HasRows Then
            ReaderTMP.Read()
            Intestazione_RagioneSociale.Text = ReaderTMP.Item("RagioneSociale")
            Intestazione_Riga1.Text = ReaderTMP.Item("Indirizzo")
            ' For example, Cap "12345", Comune "Town" and Provincia "PR" give "12345 Town (PR)".
            Intestazione_Riga2.Text = ReaderTMP.Item("Cap") & " " & ReaderTMP.Item("Comune") & " (" & ReaderTMP.Item("Provincia") & ")"
            Intestazione_Riga3.Text = ReaderTMP.Item("Nazione")
        End If
        ReaderTMP.Close()

        RagioneSocialeDestinatario.Text = g_RagioneSocialeEtichettePacchi
        Riga1Destinatario.Text = g_Riga1EtichettePacchi
        Riga2Destinatario.Text = g_Riga2EtichettePacchi

        If g_StampaNoteEtichettePacchi Then
            Riga3Destinatario.Text = g_Riga3EtichettePacchi
        Else
            Riga3Destinatario.Text = ""
        End If

    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format

    End Sub

    Private Sub PageFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter1.Format

    End Sub

End Class
