' Designer-generated part of a Windows Forms form. It declares the form's controls as WithEvents
' fields: text boxes, combo boxes, labels, group boxes, a menu strip with its items, and a
' progress bar. The constructor builds the controls through InitializeComponent, and Dispose
' releases the designer's component container before the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_TabellaPagamenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and assigns the control fields, so they stay Nothing until it
    ''' has run.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False, managed components are left alone. The container is Nothing
            ' when no component needed one.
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
    ''' Declaring these fields WithEvents lets handlers that use Handles clauses attach to them.
    ''' Assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents CodiceIvaSpeseIncasso As System.Windows.Forms.ComboBox
    Friend WithEvents LabelImportoSpeseIncasso As System.Windows.Forms.Label
    Friend WithEvents LabelDescrizioneSpeseIncasso As System.Windows.Forms.Label
    Friend WithEvents ImportoSpeseIncasso As System.Windows.Forms.TextBox
    Friend WithEvents DescrizioneSpeseIncasso As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents Inserisci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Nuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaTutto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GiorniPosticipaAgosto As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GiorniPosticipaDicembre As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents RateDiAgosto As System.Windows.Forms.ComboBox
    Friend WithEvents RateDiDicembre As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These private flags start as False and are not set anywhere in this part.
    ''' </summary>
    Private NoGrigliaClick As Boolean
    Private NoSelectionChangeGriglia As Boolean

    ''' <summary>
    ''' These also default to False.
    ''' </summary>
    Private RataAgostoSaltata As Boolean
    Private RataDicembreSaltata As Boolean
End Class
