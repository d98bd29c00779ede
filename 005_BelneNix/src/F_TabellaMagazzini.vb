' The designer-managed half of a Windows Forms form. The constructor calls InitializeComponent to
' create the controls, and Dispose tears down the component container before the base form. The
' fields hold text boxes, a check box, a menu item, a background worker, a group box and twenty
' radio buttons, all declared WithEvents so handler methods can attach through Handles clauses. A
' private Boolean flag gives the rest of the class shared state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_TabellaMagazzini
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because until then every
    ''' WithEvents field is Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose(True), not during finalization,
            ' and components stays Nothing if the designer added none.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The Finally ensures the base form still releases its window handle even if disposing
            ' the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DescrizioneMagazzino03 As System.Windows.Forms.TextBox
    Friend WithEvents CodiceMagazzino02 As System.Windows.Forms.TextBox
    Friend WithEvents AttivoMagazzino02 As System.Windows.Forms.CheckBox
    Friend WithEvents DescrizioneMagazzino02 As System.Windows.Forms.TextBox
    Friend WithEvents Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so its handler must not touch these controls directly;
    ''' ProgressChanged and RunWorkerCompleted run on the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Predefinito20 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito19 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito18 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito17 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito16 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito15 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito14 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito13 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito12 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito11 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito10 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito9 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito8 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito7 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito6 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito5 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito4 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito3 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito2 As System.Windows.Forms.RadioButton
    Friend WithEvents Predefinito1 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' A class-level Dim is Private and starts as False.
    ''' </summary>
    Dim NoGrigliaClick As Boolean

End Class
