' Declares the designer half of a Windows Forms form: its controls (pictures, combo boxes for
' type, subject, payment and sort order, a totals grid, a menu with close and export items, a save
' dialog, and a progress bar with its timer), a few form-level flags and a string, plus
' construction and disposal. The constructor builds the controls through InitializeComponent, and
' Dispose frees the component container before the base form releases itself.
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System
Imports BelneNix.CGlobals
Imports BelneNix.General
Imports BelneNix.Browser
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_PrimaNota
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The container is freed only on an explicit Dispose call (disposing True). The
            ' Nothing check covers a form that never created the container.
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
    ''' WithEvents lets any method with a Handles clause on these controls receive their events.
    ''' </summary>
    Friend WithEvents ImmagineManuale As PictureBox
    Friend WithEvents Immagine As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineDisabilitato As PictureBox
    Friend WithEvents Tipo As ComboBox
    Friend WithEvents Soggetto As ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label13 As Label
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents LabelAl As Label
    Friend WithEvents LabelDal As Label
    Friend WithEvents LabelSoggetto As Label
    Friend WithEvents LabelDescrizione As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents LabelTotaliGenerali As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LabelDataAl As Label
    Friend WithEvents ApriTabellaConti As Button
    Friend WithEvents LabelSaldoInizialeConto As Label
    Friend WithEvents MenuStrip2 As MenuStrip
    Friend WithEvents Chiudi As ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents Ordinamento As ComboBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents CodicePagamento As TextBox
    Friend WithEvents DescrizionePagamento As ComboBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents CodiceTipoPagamento As TextBox
    Friend WithEvents TipoPagamento As ComboBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Esporta As ToolStripMenuItem
    Friend WithEvents GrigliaTotali As DataGridView
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label9 As Label

    ''' <summary>
    ''' Like every VB Boolean field, these flags start as False until code sets them.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    Dim NoGrigliaContoClick As Boolean
    Dim ModificatoStatoCheckDisabilitaCreazioneAutomaticaMovimenti As Boolean
    ''' <summary>
    ''' The column is created with the form, so it exists before InitializeComponent runs.
    ''' </summary>
    Private ColumnDescrizione As New System.Windows.Forms.DataGridViewTextBoxColumn
    Dim NonEseguireAggiorna As Boolean

    ''' <summary>
    ''' This string starts empty rather than Nothing.
    ''' </summary>
    Dim PrimaRigaVisualizzata As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
