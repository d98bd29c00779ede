' Designer half of a Windows Forms form: the constructor builds its controls through
' InitializeComponent, and Dispose releases the designer's component container before the base
' Form cleans up. The fields declare the menu items, picture boxes, progress bar, labels, group
' boxes and DataGridView as WithEvents controls, plus several private Boolean flags.
Imports MySql.Data.MySqlClient
Imports ZXing
Imports ZXing.Common
Imports BelneNix.ModuloAllegatiMetodi
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_SchedaAutomezzo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes the base Form disposal run even if disposing the container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' during finalization, and is skipped when the designer created none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods subscribe with Handles clauses, and assigning a new control to the
    ''' field moves those subscriptions to it.
    ''' </summary>
    Friend WithEvents Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Nuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImmagineAllegati1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineAllegati As System.Windows.Forms.PictureBox
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GrigliaAllegati As System.Windows.Forms.DataGridView

    ''' <summary>
    ''' Every Boolean flag below starts as False until code assigns it.
    ''' </summary>
    Private Modificato As Boolean
    Private RegistrazioneCompletata As Boolean

    'Permette di evitare la ripetizione della SelectionChanged
    Dim FareSelectionChangeDescrizione As Boolean
    Private NoMSGConfermaOperazione As Boolean
    'Quando la griglia è ricaricata non darà messaggio di
    Private NoGrigliaClick As Boolean
    Private NoGrigliaAssicurazioneClick As Boolean
    Private NoGrigliaBolloClick As Boolean
End Class
