' Declares the window's controls and the state its methods share, and manages their lifetime. Each
' control is a Friend field declared WithEvents, so handlers anywhere in the partial class can
' attach through Handles clauses. The constructor creates the controls through
' InitializeComponent. Dispose frees the component container before the base form releases its
' handle and child controls. The other fields hold two private flags, a public index, name and
' flag that outside code can set, a fixed-size string array, a row number and a grid column
' created with the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_SollecitiPagamenti
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Form still releases its window handle even if disposing
        ' the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where managed objects
            ' must not be touched. The container can also be Nothing if no component needed one,
            ' so both checks guard the call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call runs last, so the container's components are freed before the form and
            ' its child controls go away.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers use Handles clauses on these fields. Assigning a new control to one
    ''' of them moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Indice As System.Windows.Forms.ComboBox
    Friend WithEvents Nome As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' The grid is a designer control. The extra column declared further down exists apart from it
    ''' until code adds that column to the grid.
    ''' </summary>
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents Nuovo As System.Windows.Forms.Button
    Friend WithEvents Registra As System.Windows.Forms.Button
    Friend WithEvents Cancella As System.Windows.Forms.Button
    Friend WithEvents ColoreInfo As System.Windows.Forms.TextBox
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents ResetCampiAnagrafica As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents EmailAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelCorpo As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrElenchiPuntati As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrColore As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrOpzioniSelezionate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tbrFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Two rich text boxes are kept side by side. Whatever copies text between them decides which
    ''' one's content is used, and these declarations do not fix that.
    ''' </summary>
    Friend WithEvents Corpo As System.Windows.Forms.RichTextBox
    Friend WithEvents CorpoDaInviare As System.Windows.Forms.RichTextBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents RTF As System.Windows.Forms.TextBox
    Friend WithEvents TotaleAvere As System.Windows.Forms.TextBox
    Friend WithEvents TotaleDare As System.Windows.Forms.TextBox
    ''' <summary>
    ''' These text boxes are form fields like the others, so any string they hold lasts as long as
    ''' the form.
    ''' </summary>
    Friend WithEvents TestoRTFModelloLetteraSollecitoDefault As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents TestoRTFModelloEmailSollecitoDefault As System.Windows.Forms.TextBox
    Friend WithEvents InserisciTotaleScadenze As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ReimpostaModelliDefault As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents InfoBancaAssociata As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BancaAssociata As System.Windows.Forms.TextBox
    Friend WithEvents CodiceBancaAssociata As System.Windows.Forms.ComboBox
    Friend WithEvents BicAssociata As System.Windows.Forms.TextBox
    Friend WithEvents AgenziaAssociata As System.Windows.Forms.TextBox
    Friend WithEvents IbanAssociata As System.Windows.Forms.TextBox
    Friend WithEvents ImmagineInfoBlu As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineInfoGrigia As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents DeselezionaTutti As System.Windows.Forms.Button
    Friend WithEvents SelezionaTutti As System.Windows.Forms.Button
    Friend WithEvents Mese As System.Windows.Forms.ComboBox
    Friend WithEvents Dal As System.Windows.Forms.TextBox
    Friend WithEvents Anno As System.Windows.Forms.ComboBox
    Friend WithEvents MeseCorrente As System.Windows.Forms.Button
    Friend WithEvents Al As System.Windows.Forms.TextBox
    Friend WithEvents ResetCampiDate As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents InviaEmail As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents CreaPDF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label

    ''' <summary>
    ''' Private Boolean fields start as False, and only code inside this class can change them.
    ''' </summary>
    Private NonFareSelectChangeRagioneSociale As Boolean
    Private NonFareSelectChangeCodiceBanca As Boolean
    ''' <summary>
    ''' Public Integer starts at 0. Code outside that holds the form can read or set it before or
    ''' after showing it.
    ''' </summary>
    Public IndiceAnagraficaTMP As Integer
    ''' <summary>
    ''' A String field that is never assigned is Nothing, not an empty string. Callers that read it
    ''' before setting it must handle Nothing.
    ''' </summary>
    Public RagioneSocialeAnagraficaTMP As String
    ''' <summary>
    ''' Public Boolean, False until some code sets it.
    ''' </summary>
    Public LeScadenzeFannoParteDellaStessaAnagrafica As Boolean
    ''' <summary>
    ''' In VB the bound 100 is the upper index, so the array has 101 slots, 0 through 100. Writing
    ''' to index 101 throws IndexOutOfRangeException. Unused slots stay Nothing.
    ''' </summary>
    Private VScadenzeSelezionate(100) As String
    ''' <summary>
    ''' Starts at 0 with the form and keeps its value between method calls on the same instance.
    ''' </summary>
    Private PrimaRigaVisualizzata As Integer
    ''' <summary>
    ''' The field initializer runs before the constructor body, so this column is created before
    ''' InitializeComponent builds the controls. It is attached to no grid here.
    ''' </summary>
    Private ColumnAnagrafica As New DataGridViewTextBoxColumn

    ''' <summary>
    ''' InitializeComponent must run before any control field is used. Until it runs those fields
    ''' are Nothing, and touching them throws NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
