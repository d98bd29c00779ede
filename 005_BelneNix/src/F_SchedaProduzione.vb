' Defines the designer-side part of a Windows Forms window. The constructor calls
' InitializeComponent, the Dispose override releases the component container, and the class
' declares WithEvents control fields and Boolean state flags.
Imports System.Data.Odbc
Imports MySql.Data.MySqlClient.MySqlConnection
Imports MySql.Data.MySqlClient
Imports System.Environment
Imports System.Drawing.Printing
Imports ActiveReports
Imports ActiveReports.Export.Pdf
Imports System.Web.Mail
Imports System.Math
Imports System.Web
Imports System.Security.Cryptography
Imports System.Data.Common
Imports Ionic.Zip

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_SchedaProduzione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The constructor only calls InitializeComponent, so any other setup must come after that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True) when it
            ' exists, and never during finalization.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses in the class can bind to these controls' events.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents UnaRigaPerUnita As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxOpzioni As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RiallineaPrezzi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrigliaDistintaBaseArticoloDaProdurre As System.Windows.Forms.DataGridView
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label

    ''' <summary>
    ''' This public flag can be read or set from outside the form and starts as False.
    ''' </summary>
    Public Modificato As Boolean


    ''' <summary>
    ''' These fields are private because Dim at class level means Private, and each starts False
    ''' until code sets it.
    ''' </summary>
    Dim RegistrazioneCompletata As Boolean
    Dim SchedaModificata As Boolean
    Dim SchedaCancellata As Boolean
    Dim SchedaCreata As Boolean
    Dim ProduzioneEffettuata As Boolean
    Dim EsistenzaArticoliNonDisponibili As Boolean

End Class
