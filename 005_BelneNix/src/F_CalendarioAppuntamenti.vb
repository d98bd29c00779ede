' Holds the layout and state of a Windows Forms form built around a MonthCalendar, a main
' DataGridView, a second DataGridView, two panels switched by a pair of radio buttons, and combo
' boxes for start time, end time, interval and destination. The constructor builds every control
' through InitializeComponent. Dispose releases the components container before the base form
' tears itself down. The remaining fields are plain state that other code reads and writes
' directly, since most are Public.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_CalendarioAppuntamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it assigns them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees the base Form disposal runs even if disposing the container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose (disposing True), not
            ' from the finalizer path; the container stays Nothing when no component needs it,
            ' hence the check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form releases its window handle and child controls here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'Colonne della griglia settimanale azzerate da CaricaAppuntamentiSettimanali
    Dim ColReset As String
    ''' <summary>
    ''' This is a Microsoft.VisualBasic Collection, so its items are indexed from 1. It is created
    ''' with the form, so it is empty but usable before anything fills it.
    ''' </summary>
    Dim ColSelezionate As New Collection

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a control to one automatically
    ''' attaches every handler that names it in a Handles clause.
    ''' </summary>
    Friend WithEvents Calendario As System.Windows.Forms.MonthCalendar
    Friend WithEvents VisualizzazioneGiornaliera As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents VisualizzazioneSettimanale As System.Windows.Forms.RadioButton
    Friend WithEvents Al As System.Windows.Forms.TextBox
    Friend WithEvents Dal As System.Windows.Forms.TextBox
    Friend WithEvents MeseAvanti As System.Windows.Forms.Label
    Friend WithEvents MeseIndietro As System.Windows.Forms.Label
    Friend WithEvents LabelIntervalloSelezionato As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents PanelGiorno As System.Windows.Forms.Panel
    Friend WithEvents PanelSettimana As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelNumeroSettimana As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Intervallo As System.Windows.Forms.ComboBox
    Friend WithEvents GrigliaTemp As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxRiferimento As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Riferimento As System.Windows.Forms.ComboBox
    Friend WithEvents ConfiguraRiferimenti As System.Windows.Forms.Button
    Friend WithEvents GroupBoxModalitaSpostaAppuntamento As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents AnnullaSpostaAppuntamento As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents OraFine As System.Windows.Forms.ComboBox
    Friend WithEvents OraInizio As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRiferimento As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TipoCalendario As System.Windows.Forms.ComboBox
    Friend WithEvents LabelTipologia As System.Windows.Forms.Label
    Friend WithEvents GroupBoxZone As System.Windows.Forms.GroupBox
    Friend WithEvents ZonaDestinazione As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label

  ''' <summary>
  ''' Booleans start False, Integers and Longs start at 0, and Strings start as Nothing until some
  ''' code assigns them.
  ''' </summary>
  Dim NonAggiornareParametriIntervalli As Boolean
  Public IntervalliSuccessiviAllaSelezione As Integer
  Public AppuntamentoCreatoModificato As Boolean
  Public AggiornaRiferimenti As Boolean

  ''' <summary>
  ''' These Public fields can be set from outside the form, so their values may change before the
  ''' form reads them.
  ''' </summary>
  Public ModalitaSpostaAppuntamento As Boolean
  Public IndiceAppuntamentoDaSpostare As Long
  Public DurataAppuntamentoDaSpostare As String

  Public PrimaRigaVisualizzata As Integer

End Class
