' Designer-side part of a Windows Forms form: the constructor builds the controls, Dispose
' releases the component container before the base form, and the fields declare WithEvents
' controls, fixed column indices and private state flags that the rest of the class reads and
' sets.
Imports MySql.Data.MySqlClient
Imports DataDynamics.ActiveReports.Document
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_StampaEtichette
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls exist only after InitializeComponent returns, so no event handler should use them
    ''' before then.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' The container is released only on explicit disposal (disposing True), and the
            ' Nothing check covers a form that created no container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Descritto da Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in the class bind to these controls' events.
    ''' </summary>
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Inserisci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornaAnteprima As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetElenco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerFocusGriglia As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Tutti As System.Windows.Forms.RadioButton
    Friend WithEvents SoloArticoli As System.Windows.Forms.RadioButton
    Friend WithEvents SoloArticoliComposti As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Column indices run 0 through 9 with no gaps, one per column, and being Public Const they can
    ''' be read from outside the form.
    ''' </summary>
    Public Const NumColIndice As Integer = 0
    Public Const NumColCodiceNascosto As Integer = 1
    Public Const NumColCodice As Integer = 2
    Public Const NumColDescrizione As Integer = 3
    Public Const NumColDescrizioneLibera As Integer = 4
    Public Const NumColPrezzo As Integer = 5
    Public Const NumColQtaEtichette As Integer = 6
    Public Const NumColBarCode As Integer = 7
    Public Const NumColPulsanteCancella As Integer = 8
    Public Const NumColCreaBarcode As Integer = 9

    Private RegistrazioneCompletata As Boolean
    Private NonFareControlloEsistenzaArticoloRipetuto As Boolean
    Private ValoreCellaRighe As String
    Private CellaModificata As Boolean
    Private RigaAttuale As Integer
    Private NumeroRigheNonInseribili As Integer
    Private BarCodeInseritoETrovatoInArticolo As String

    Private NonFareSelectedIndexChangedMagazzini As Boolean

    ''' <summary>
    ''' Unlike the flags around it, this counter is Public, so code outside the form can read and
    ''' change it.
    ''' </summary>
    Public NumeroEtichetteDaStampareTMP As Integer

    Private NonEffettuareLostFocusGriglia As Boolean

    ''' <summary>
    ''' Both String fields are declared on one line and start as Nothing.
    ''' </summary>
    Private NomeCampoDBSconto1, NomeCampoDBSconto2 As String
    Private NonEseguireAggiornaAnteprima As Boolean

    Private CliccatoPulsanteAggiornaAnteprima As Boolean

End Class
