' Declares a Windows form's controls, a Dispose override and a few instance fields: an
' authentication object, three Boolean flags and an OleDb connection that the form's members
' share. Declaring the controls WithEvents lets event handlers attach to them through Handles
' clauses.
Imports BelneNix.com.welretec.FatturaElettronica
Imports System.Data.OleDb
Imports BelneNix.generaleFE

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_FEInviate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls exist only after InitializeComponent returns, so any code that touches them
    ''' must run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed components
            ' are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelNumeroSerie As System.Windows.Forms.Label
    Friend WithEvents NumeroSerie As System.Windows.Forms.TextBox
    Friend WithEvents DataFattura As System.Windows.Forms.RadioButton
    Friend WithEvents DataInvio As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents EsportaFatturaFirmata As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CercaNumeroDoc As System.Windows.Forms.Button
    Friend WithEvents TimerDownloadDati As System.Windows.Forms.Timer
    Friend WithEvents ManutenzioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetCacheFEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetCSSDiVisualizzazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportaFileEsito As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents VersioneOriginale As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents EsportaExcel As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Field initializers run before the constructor body, so this object already exists when
    ''' InitializeComponent runs.
    ''' </summary>
    Dim Autentificazione As New com.welretec.Auth()
    ''' <summary>
    ''' These flags start as False.
    ''' </summary>
    Dim CompressioneFileIncorso As Boolean
    Dim CliccatoSuTuttiEsiti As Boolean
    Dim NonFareSelectedIndexChanged As Boolean

    ''' <summary>
    ''' The connection is created with no connection string, so one must be assigned before it is
    ''' opened.
    ''' </summary>
    Dim ConnessioneDBFE As New OleDbConnection

End Class
