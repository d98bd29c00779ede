' Partial Windows form class holding a DataGridView, Boolean flags, CSV file names and status
' strings, with a constructor that runs designer setup and a Dispose override that frees the
' component container.
Imports System.Data.Odbc
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_LorvoTiaLPL80107
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GrigliaCommesseFuture As System.Windows.Forms.DataGridView

    Dim EsitoDownload As String
    Dim EsitoUpload As String
    Dim NonFareSelectChangeRagioneSociale As Boolean
    Dim NonFareSelectChangeRagioneSocialeCommesseFuture As Boolean
    Dim AggiornaComboFormati As Boolean
    Dim NoGrigliaClick As Boolean
    Dim NoGrigliaCommesseFutureClick As Boolean
    ''' <summary>
    ''' Writing and reading use different CSV file names.
    ''' </summary>
    Dim FileCommesseScrittura As String = "COMMESSE.csv"
    Dim FileCommesseLettura As String = "COMMESSE_WRI.csv"
    Dim Stato1 As String = "DA INVIARE"
    Dim Stato2 As String = "INVIATA"
    Dim Stato3 As String = "NON ABILITATA"
    Dim Stato4 As String = "ABILITATA"
    ''' <summary>
    ''' Unlike the other status strings, StatoTerminata is Public, so outside code can read or
    ''' replace it.
    ''' </summary>
    Public StatoTerminata As String = "COMPLETA"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose call and only when the container
            ' exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is disposed even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
