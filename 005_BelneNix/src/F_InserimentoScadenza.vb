' Windows Forms form whose controls (group boxes, labels, text and combo boxes, buttons, a
' progress bar and a menu strip with three items) are declared here and built by
' InitializeComponent in the constructor. Five private Boolean flags hold state shared by the rest
' of the class. Dispose releases the designer's component container before the base form cleans
' up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_InserimentoScadenza
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of this partial class bind handlers with Handles clauses;
    ''' assigning a new control to one of these fields moves those handlers to it.
    ''' </summary>
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDareAvere As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ResetCampiCommessa As System.Windows.Forms.Button
    Friend WithEvents IndiceCommessa As System.Windows.Forms.ComboBox
    Friend WithEvents AnnotazioniCommessa As System.Windows.Forms.TextBox
    Friend WithEvents DescrizioneCommessa As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceCommessa As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxCommessa As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents IndiceDocumento As System.Windows.Forms.TextBox
    Friend WithEvents LabelIndice As System.Windows.Forms.Label
    Friend WithEvents LabelDataScadenza As System.Windows.Forms.Label
    Friend WithEvents LabelPagamento As System.Windows.Forms.Label
    Friend WithEvents LabelRiferimento As System.Windows.Forms.Label
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents LabelAnagrafica As System.Windows.Forms.Label
    Friend WithEvents IBANFornitore As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BancaFornitore As System.Windows.Forms.TextBox
    Friend WithEvents CodicePagamentoScadenza As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    ''' <summary>
    ''' Chiudi, Inserisci and Cancella are ToolStripMenuItem fields, so their Click events can be
    ''' handled the same way as the buttons.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Inserisci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxNote As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxBancaPropria As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxBancaFornitore As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Cancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents InserisciPagamento As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents CodiceMetodoSaldo As System.Windows.Forms.TextBox
    Friend WithEvents MetodoSaldo As System.Windows.Forms.ComboBox
    Friend WithEvents ContoSaldo As System.Windows.Forms.ComboBox
    Friend WithEvents ContoPagamento As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' These flags have no initializer, so each starts as False until other code of the class sets
    ''' it.
    ''' </summary>
    Private NonAggiornareAnagrafica As Boolean
    Private Modificato As Boolean
    Private RegistrazioneCompletata As Boolean
    Private NonCaricareCodicePagamento As Boolean
    Private NonAggiornareCommessa As Boolean

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor as non-user code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' disposing is True only on an explicit Dispose call, not during finalization;
            ' components can be Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Form dispose even if disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
