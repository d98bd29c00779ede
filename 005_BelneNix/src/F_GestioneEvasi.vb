' Declares the controls, private state flags, constructor and disposal for a Windows Forms window
' implemented as a partial class. The controls include grids, combo boxes, text boxes, buttons,
' labels, timers, menu items, a progress bar and a save-file dialog, each held in a Friend
' WithEvents field. The constructor calls InitializeComponent, which builds and assigns these
' fields. Dispose releases the component container and then the base form. The three Boolean
' fields hold state that any member of the class can read and set between event handlers.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_GestioneEvasi
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any member of this partial class bind to these controls' events with Handles
    ''' clauses. Friend makes each control reachable from other code in the same assembly, not just
    ''' from this form.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaTemp As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' This grid uses the custom DataGridViewEnterChangeCellAndNotRow type instead of a plain
    ''' DataGridView, so its behaviour comes from that class; the other grid, GrigliaTemp, is an
    ''' ordinary DataGridView.
    ''' </summary>
    Friend WithEvents GrigliaEvasioneArticoli As DataGridViewEnterChangeCellAndNotRow
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ResetDalAl As System.Windows.Forms.Button
    Friend WithEvents Mese As System.Windows.Forms.ComboBox
    Friend WithEvents Dal As System.Windows.Forms.TextBox
    Friend WithEvents Anno As System.Windows.Forms.ComboBox
    Friend WithEvents MeseCorrente As System.Windows.Forms.Button
    Friend WithEvents Al As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents PartitaIva As System.Windows.Forms.TextBox
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents ResetRagioneSociale As System.Windows.Forms.Button
    Friend WithEvents EvadiArticoli As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Doc As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents TipoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents CreaDocumento As System.Windows.Forms.Button
    Friend WithEvents LabelAl As System.Windows.Forms.Label
    Friend WithEvents LabelDal As System.Windows.Forms.Label
    Friend WithEvents LabelPartitaIva As System.Windows.Forms.Label
    Friend WithEvents LabelRagioneSociale As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    ''' <summary>
    ''' Three Timer fields are declared (this one, the next, and TimerStampa); a Timer raises Tick
    ''' only while it is enabled.
    ''' </summary>
    Friend WithEvents TimerProgressBar As System.Windows.Forms.Timer
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    ''' <summary>
    ''' SaveFileDialog only returns a chosen path; the caller must open and write the file itself.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceArticolo As System.Windows.Forms.Label
    Friend WithEvents Descrizione As System.Windows.Forms.TextBox
    Friend WithEvents Codice As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxCampiRinominabili As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCampo5 As System.Windows.Forms.Label
    Friend WithEvents Campo5 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxMagazzino As System.Windows.Forms.GroupBox
    Friend WithEvents LabelMagazzino As System.Windows.Forms.Label
    Friend WithEvents CodiceMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Magazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Cerca As System.Windows.Forms.Button
    Friend WithEvents ResetArticolo As System.Windows.Forms.Button
    Friend WithEvents TimerStampa As System.Windows.Forms.Timer
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboRiferimentoDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TotaleOF As System.Windows.Forms.TextBox
    Friend WithEvents TotaleOC As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostaComeEvasi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvadiTuttiVisualizzati As System.Windows.Forms.Button
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These flags are plain private fields, so each starts as False and keeps its value across
    ''' events until the class changes it.
    ''' </summary>
    Private AggiornaInActivate As Boolean
    Private CliccatoSuResetDate As Boolean
    Private NonFareSelectedIndexChangedMagazzini As Boolean

    ''' <summary>
    ''' Every control field above stays Nothing until InitializeComponent assigns it, so code that
    ''' touches a control must run after this call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is always disposed, even if disposing the
        ' component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects must not be touched. The Nothing check covers a form whose component
            ' container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form disposal releases the window handle and the child controls, so it must
            ' run whether or not the component container existed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
