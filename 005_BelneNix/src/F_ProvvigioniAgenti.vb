' Designer half of a Windows Forms window: it declares each control as a WithEvents field so that
' handler methods elsewhere in the partial class can bind to them through Handles clauses. The
' constructor calls InitializeComponent, which must run before any code touches these fields,
' because they stay Nothing until then. Dispose releases the designer's components container and
' then hands off to the base form. The two plain fields at the end hold state that the rest of the
' partial class shares, outside the designer's list of controls.
Imports System.Windows.Forms.DataVisualization.Charting
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_ProvvigioniAgenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form's Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose call, where disposing is True;
            ' a call from the finalizer skips it, because other managed objects may already have
            ' been finalized by then.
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
    ''' WithEvents means methods with Handles clauses on these controls are attached and detached
    ''' automatically whenever the field is assigned.
    ''' </summary>
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Al As TextBox
    Friend WithEvents Dal As TextBox
    Friend WithEvents ResetDate As Button
    Friend WithEvents Doc As ComboBox
    Friend WithEvents CodiceDocumento As ComboBox
    Friend WithEvents TipoDocumento As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents CodiceAgente As ComboBox
    Friend WithEvents Agente As ComboBox
    Friend WithEvents TotaleProvvigioniMaturate As TextBox
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Provincia As TextBox
    Friend WithEvents Comune As TextBox
    Friend WithEvents ResetCampiComuneProvincia As Button
    Friend WithEvents Label12 As Label
    Friend WithEvents TotaleProvvigioni As TextBox
    Friend WithEvents Griglia As DataGridView
    Friend WithEvents NascondiProvvigioniPagate As CheckBox
    Friend WithEvents TotaleProvvigioniDaPagare As TextBox
    Friend WithEvents TotaleProvvigioniPagate As TextBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents TotaleProvvigioniDaMaturare As TextBox
    Friend WithEvents TimerProgressBarEsportazione As Timer
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents PercentualeProvvigioneAgente As TextBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents Label6 As Label
    Friend WithEvents GrigliaDettaglio As DataGridView
    Friend WithEvents Label13 As Label
    Friend WithEvents IndiceDocumento As TextBox
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents Label24 As Label
    Friend WithEvents ResetDocumenti As Button
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents LabelAl As Label
    Friend WithEvents LabelDal As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents LabelCodiceFiscale As Label
    Friend WithEvents LabelPartitaIva As Label
    Friend WithEvents LabelRagioneSociale As Label
    Friend WithEvents LabelCodice As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents CodiceFiscale As TextBox
    Friend WithEvents RagioneSociale As ComboBox
    Friend WithEvents PartitaIva As TextBox
    Friend WithEvents IndiceAnagrafica As ComboBox
    Friend WithEvents CodiceAnagrafica As TextBox
    Friend WithEvents ResetRagioneSociale As Button
    Friend WithEvents LabelProvincia As Label
    Friend WithEvents LabelComune As Label
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents MenuStrip2 As MenuStrip
    Friend WithEvents Chiudi As ToolStripMenuItem
    Friend WithEvents StampaStripMenuItem As ToolStripMenuItem
    Friend WithEvents StampaElencoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DettagliataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As ProgressBar
    Friend WithEvents LabelMenuTitolo As Label
    Friend WithEvents Ricerca As Button
    Friend WithEvents Esporta As ToolStripMenuItem
    Friend WithEvents SaldaProvvigioniVisualizzate As LinkLabel

    ''' <summary>
    ''' Private flag shared by every part of this partial class; it starts as False until some code
    ''' sets it.
    ''' </summary>
    Private NonAggiornareDettaglio As Boolean
    ''' <summary>
    ''' Public, so code outside the form can set it before or after showing it; it is Nothing until
    ''' assigned.
    ''' </summary>
    Public TipoStampa As String

End Class
