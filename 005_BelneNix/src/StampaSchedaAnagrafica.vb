' Holds MySQL query fields (SQL text, reader, connection) for a partial class; construction only
' runs InitializeComponent.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data.MySqlClient
Partial Public Class StampaSchedaAnagrafica
    Dim sqlString As String
    Dim reader As MySqlDataReader
    Dim ConnessioneDBTMP As New MySqlConnection()

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
