' Defines an ActiveReports report whose constructor builds its designed layout, and holds fields
' for a MySQL query, reader and connection.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class StampaDocumentoA5Doppio
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private sqlString As String
    Private reader As MySql.Data.MySqlClient.MySqlDataReader
    Private ConnessioneDBTMP As New MySql.Data.MySqlClient.MySqlConnection()

    Public Sub New()
        ' The base report is set up first so that InitializeComponent can add its sections and
        ' controls to it.
        MyBase.New()
        InitializeComponent()
    End Sub

End Class
