' Defines an ActiveReports report with page header, detail and page footer sections, and keeps
' MySQL query state (command text, reader and connection) alongside them.
Imports System.Data
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class StampaDocumentoA5Singolo
    Inherits DataDynamics.ActiveReports.ActiveReport

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    Dim sqlString As String
    Dim reader As MySqlDataReader
    ''' <summary>
    ''' The connection object is created, unopened, with each report instance.
    ''' </summary>
    Dim ConnessioneDBTMP As MySqlConnection = New MySqlConnection

    ''' <summary>
    ''' InitializeComponent runs here so the section fields exist before the report is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
        End If
        ' The base call runs whether or not disposing is set, so the report's own resources are
        ' still released.
        MyBase.Dispose(disposing)
    End Sub

End Class
