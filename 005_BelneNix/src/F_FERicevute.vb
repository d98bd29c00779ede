' Declares the controls, private flags and an OleDb connection of a Windows Forms window, builds
' the controls in the constructor and releases the component container when the form is disposed.
Imports BelneNix.Data
Imports BelneNix.CDO
Imports BelneNix.ExpoL
Imports BelneNix.ModuloFatture
Imports BelneNix.com.dsggestqr
Imports System.Net.Mail
Imports BelneNix.Riepilogo
Imports BelneNix.FatturaElettronica
Imports BelneNix.Functions
Imports System.Threading
Imports BelneNix.Entita
Imports BelneNix.Tipi
Imports BelneNix.com.welretec.testfppa
Imports BelneNix.com.dsgsoapaziendali
Imports System.Data.OleDb
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_FERicevute
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents EsportaInPDF As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' WithEvents lets form methods attach to the Tick event through Handles clauses.
    ''' </summary>
    Friend WithEvents TimerDownloadDati As System.Windows.Forms.Timer
    Friend WithEvents CercaMittenteDoc As System.Windows.Forms.Button
    Friend WithEvents ManutenzioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetCacheFEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DataFattura As System.Windows.Forms.RadioButton
    Friend WithEvents DataRicezione As System.Windows.Forms.RadioButton
    Friend WithEvents ResetCSSDiVisualizzazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private CompressioneFileIncorso As Boolean
    Private NonFareSelectedIndexChanged As Boolean
    ''' <summary>
    ''' Created with the form but not opened here.
    ''' </summary>
    Dim ConnessioneDBFE As New System.Data.OleDb.OleDbConnection

    Private ModificataLetturaDiAlmenoUnaFattura As Boolean

    ''' <summary>
    ''' Control fields stay Nothing until InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The base Dispose still runs if disposing the container throws.
        Try
            ' Components are released only on an explicit dispose, not from the finalizer, and
            ' only if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
