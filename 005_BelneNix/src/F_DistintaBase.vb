' Declares a Windows Forms window backed by a MySQL client library, with two DataGridView grids,
' search text boxes, radio buttons and combo boxes, price-list selectors, buttons, a menu strip, a
' progress bar, a save-file dialog and a timer. The constructor builds the controls, and Dispose
' releases the designer container before handing off to the base form. Beside the controls, the
' class keeps private Boolean flags and String fields that any member of the partial class can
' read and set, plus four grid column objects created once per form instance.
Imports MySql.Data.MySqlClient
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_DistintaBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents control fields remain Nothing until InitializeComponent runs, so no code in
    ''' this instance may reach a control before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Form release its window handle and child controls even
        ' if disposing the container throws.
        Try
            ' Managed components are released only when disposing is True; on the finalizer path
            ' (False) other managed objects may already be gone and are left alone.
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
    ''' WithEvents lets Handles clauses bind event handlers to these fields, and assigning a new
    ''' control to a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelArticolo As System.Windows.Forms.Label
    Friend WithEvents GrigliaArticoli As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaComponenti As System.Windows.Forms.DataGridView
    Friend WithEvents PulsantePerImmagine As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents CercaInQualunqueParte As System.Windows.Forms.RadioButton
    Friend WithEvents CercaIniziali As System.Windows.Forms.RadioButton
    Friend WithEvents DescrizioneRic As System.Windows.Forms.TextBox
    Friend WithEvents CodiceRic As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Ordinamento As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ResetCampi As System.Windows.Forms.Button
    Friend WithEvents ImpostaPrezzo As System.Windows.Forms.Button
    Friend WithEvents ListinoDaAggiornare As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxTotale As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ListinoVisualizzato As System.Windows.Forms.ComboBox
    Friend WithEvents TotaleDistinta As System.Windows.Forms.TextBox
    Friend WithEvents AggiornaPrezzo As System.Windows.Forms.Button
    Friend WithEvents AggiornaAnnulla As System.Windows.Forms.Button
    Friend WithEvents TipologiaArticolo As System.Windows.Forms.Label
    Friend WithEvents GroupBoxOpzioniKIT As System.Windows.Forms.GroupBox
    Friend WithEvents NascondiCodiceEDescrizioneKIT As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxInfoProduzione As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxInfoKIT As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTipologiaPrezziDistinta As System.Windows.Forms.GroupBox
    Friend WithEvents TipologiaPrezziDistinta As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents LabelDescrizione As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaDistinta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaDistinta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    Friend WithEvents AggiornaPrezziComponentiDaListino As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LabelArticoliVisualizzati As System.Windows.Forms.Label

    ''' <summary>
    ''' These fields start as False or Nothing for each new form and hold state shared across the
    ''' form's event handlers, not across instances.
    ''' </summary>
    Dim Modificato As Boolean
    Dim RegistrazioneCompletata As Boolean
    Dim IndiceArticoloTMP As String
    Dim CodiceArticoloTMP As String
    Dim DescrizioneArticoloTMP As String
    ''' <summary>
    ''' These three Booleans are plain fields with no logic of their own; their meaning depends
    ''' solely on how the rest of the class sets and tests them.
    ''' </summary>
    Dim NonFareAggiornaGrigliaArticoli As Boolean
    Dim NonVisualizzareMsgboxQuestion As Boolean
    Dim NonEseguireSelectedIndexChangedTipologiaPrezziDistinta As Boolean


    ''' <summary>
    ''' The columns are created during field initialization, before the constructor body runs. A
    ''' DataGridViewColumn can belong to only one grid at a time, so each object can be added to
    ''' just one of the two grids.
    ''' </summary>
    Private ColumnListino As New DataGridViewTextBoxColumn
    Private ColumnPrezzoAcquisto As New DataGridViewTextBoxColumn
    ''' <summary>
    ''' Button columns draw a clickable button in every cell. A click is reported through the grid's
    ''' cell events, not through a Button Click event.
    ''' </summary>
    Private ColumnModificaPrezzo As New DataGridViewButtonColumn
    Private ColumnModificaQuantita As New DataGridViewButtonColumn

    ''' <summary>
    ''' Like the other flags, this starts False for each new instance until code in the class sets
    ''' it.
    ''' </summary>
    Private LoadIniziale As Boolean

End Class
