' Declares the designer half of a Windows Forms window: its controls, a few private state fields,
' and integer constants giving grid column positions. The constructor builds every control through
' InitializeComponent. Dispose releases the designer's component container and then hands off to
' the base Form. The column constants are Public, so code outside the class can address cells by
' index rather than by literal numbers.
Imports MySql.Data.MySqlClient
Imports com.google.zxing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_StampaEtichetteNEW
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Controls declared WithEvents get their Handles-clause methods wired automatically when
    ''' InitializeComponent assigns the field, and unwired if the field is later reassigned.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents GrigliaEtichette As BelneNix.DataGridViewEnterChangeCellAndNotRow
    Friend WithEvents CreaATuttiGliArticoli As System.Windows.Forms.Button
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TipoColonnaRiga1 As System.Windows.Forms.ComboBox
    Friend WithEvents TipoColonnaRiga2 As System.Windows.Forms.ComboBox
    Friend WithEvents TipoColonnaRiga3 As System.Windows.Forms.ComboBox
    Friend WithEvents TipoColonnaBarcode As System.Windows.Forms.ComboBox
    Friend WithEvents TipoColonnaRiga5 As System.Windows.Forms.ComboBox
    Friend WithEvents TipoColonnaRiga4 As System.Windows.Forms.ComboBox
    Friend WithEvents CancellaTutto As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents ImportaDati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents CalcolaNumeroEtichette As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Stampante As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxNomeEtichetta As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents NomeEtichetta As System.Windows.Forms.ComboBox
    Friend WithEvents ConfigurazioneEtichette As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriConfigurazioneEtichette As System.Windows.Forms.Button
    Friend WithEvents Indice As System.Windows.Forms.ComboBox
    Friend WithEvents InserisciTestoLiberoRiga1 As System.Windows.Forms.Button
    Friend WithEvents InserisciTestoLiberoRiga5 As System.Windows.Forms.Button
    Friend WithEvents InserisciTestoLiberoRiga4 As System.Windows.Forms.Button
    Friend WithEvents InserisciTestoLiberoRiga3 As System.Windows.Forms.Button
    Friend WithEvents InserisciTestoLiberoRiga2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Until something assigns them, these fields hold their defaults: Booleans are False, Integers
    ''' 0 and Strings Nothing.
    ''' </summary>
    Dim RegistrazioneCompletata As Boolean
    Dim NonFareControlloEsistenzaArticoloRipetuto As Boolean
    Dim ValoreCellaRighe As String
    Dim CellaModificata As Boolean
    Dim RigaAttuale As Integer
    Dim NumeroRigheNonInseribili As Integer

    ''' <summary>
    ''' Indices 0 to 4 cover the five NumColRiga columns in order, so line n of a row sits at column
    ''' n minus 1; for example NumColRiga3 is 2.
    ''' </summary>
    Public Const NumColRiga1 As Integer = 0
    Public Const NumColRiga2 As Integer = 1
    Public Const NumColRiga3 As Integer = 2
    Public Const NumColRiga4 As Integer = 3
    Public Const NumColRiga5 As Integer = 4

    ''' <summary>
    ''' Columns 5 to 8 follow directly after the five line columns, so inserting a column means
    ''' renumbering every later constant to match the grid's real column order.
    ''' </summary>
    Public Const NumColQtaEtichette As Integer = 5
    Public Const NumColBarCode As Integer = 6
    Public Const NumColPulsanteCancella As Integer = 7
    Public Const NumColCreaBarcode As Integer = 8


    Dim BarCodeInseritoETrovatoInArticolo As String

    Dim NonEffettuareLostFocusGriglia As Boolean

    Dim CampoAltroTMP As String

    ''' <summary>
    ''' InitializeComponent must run first, because every control field above is Nothing until it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form release its own resources even if disposing the container
        ' throws.
        Try
            ' components is Nothing when the designer added no container-owned parts, and
            ' disposing is False on the finalizer path, where managed objects must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
