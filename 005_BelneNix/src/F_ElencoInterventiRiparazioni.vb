' Declares the controls of a Windows Forms form and handles its construction and disposal. The
' controls are a menu strip with close and export items, a progress bar, a data grid, and group
' boxes of text boxes, combo boxes, radio buttons and reset buttons for document, date, registry,
' article, destination, status and assignee criteria. A timer and a save-file dialog sit beside
' them. Every control is a WithEvents field, so other parts of this partial class can bind
' handlers to it with Handles clauses.
Imports BelneNix.CLS_Anagrafica
Imports BelneNix.ConnessioneSRW.ConnessioneSRV
Imports BelneNix.CLS_Tabelle
Imports MySql.Data.MySqlClient
Imports BelneNix.DllGenerale
Imports BelneNix.FunzioniComuniGlobal
Imports System.Data.OleDb
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_ElencoInterventiRiparazioni
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend scope lets any code in the same assembly reach these controls directly, not just this
    ''' form.
    ''' </summary>
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Indice As System.Windows.Forms.TextBox
    Friend WithEvents Griglia As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelAlDocumento As System.Windows.Forms.Label
    Friend WithEvents LabelDalDocumento As System.Windows.Forms.Label
    Friend WithEvents LabelNumeroDocumento As System.Windows.Forms.Label
    Friend WithEvents NumeroDocumento As System.Windows.Forms.TextBox
    Friend WithEvents Al As System.Windows.Forms.TextBox
    Friend WithEvents Dal As System.Windows.Forms.TextBox
    Friend WithEvents ResetDocumenti As System.Windows.Forms.Button
    Friend WithEvents CodiceDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents TipoDocumento As System.Windows.Forms.TextBox
    Friend WithEvents ResetDate As System.Windows.Forms.Button
    Friend WithEvents GroupBoxFatturato As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' These three RadioButtons are mutually exclusive while they share a parent container:
    ''' checking one clears the other two, so the code only has to find which one is checked.
    ''' </summary>
    Friend WithEvents SoloNonFatturati As System.Windows.Forms.RadioButton
    Friend WithEvents SoloFatturati As System.Windows.Forms.RadioButton
    Friend WithEvents Tutti As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCodiceFiscale As System.Windows.Forms.Label
    Friend WithEvents LabelPartitaIva As System.Windows.Forms.Label
    Friend WithEvents LabelRagioneSociale As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CodiceFiscale As System.Windows.Forms.TextBox
    Friend WithEvents RagioneSociale As System.Windows.Forms.ComboBox
    Friend WithEvents PartitaIva As System.Windows.Forms.TextBox
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents ResetRagioneSociale As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ResetCorpoDocumento As System.Windows.Forms.Button
    Friend WithEvents LabelDescrizioneArticolo As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceArticolo As System.Windows.Forms.Label
    Friend WithEvents DescrizioneArticolo As System.Windows.Forms.TextBox
    Friend WithEvents CodiceArticolo As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDestinazione As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelTelefonoDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelStatoDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelProvinciaDestinazione As System.Windows.Forms.Label
    Friend WithEvents RagioneSocialeDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents LabelComuneDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelCapDestinazione As System.Windows.Forms.Label
    Friend WithEvents ResetDestinazione As System.Windows.Forms.Button
    Friend WithEvents ProvinciaDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents LabelIndirizzoDestinazione As System.Windows.Forms.Label
    Friend WithEvents IndirizzoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents ComuneDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents CapDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents StatoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents TelefonoDestinazione As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The two scheda-assistenza combo boxes are plain ComboBox fields like the others; nothing
    ''' here links their items or selection.
    ''' </summary>
    Friend WithEvents TipoSchedaAssistenza As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceSchedaAssistenza As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so its handler can update
    ''' ProgressBarMenu directly without Invoke. It raises nothing until it is enabled.
    ''' </summary>
    Friend WithEvents TimerProgressBarEsportazione As System.Windows.Forms.Timer
    ''' <summary>
    ''' SaveFileDialog only asks for a path and returns a DialogResult; writing the file is left to
    ''' the code that calls it. Check for OK before reading FileName.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBoxStatoIntervento As System.Windows.Forms.GroupBox
    Friend WithEvents Stato As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Incaricato As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxDataIntervento As System.Windows.Forms.GroupBox
    Friend WithEvents LabelAlIntervento As System.Windows.Forms.Label
    Friend WithEvents LabelDalIntervento As System.Windows.Forms.Label
    Friend WithEvents AlIntervento As System.Windows.Forms.TextBox
    Friend WithEvents DalIntervento As System.Windows.Forms.TextBox
    Friend WithEvents ResetDateIntervento As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceDestinazione As System.Windows.Forms.Label
    Friend WithEvents CodiceDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CercaAnagrafica As System.Windows.Forms.Button

    ''' <summary>
    ''' Being a Boolean field, it starts as False each time a new instance of the form is created,
    ''' so every new window begins in the same state.
    ''' </summary>
    Private PrimoAvvioFinestra As Boolean  ' serve ad eseguire i comandi una volta sola all'avvio della finestra

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor when Just My Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Form dispose even if disposing the components container
        ' throws, so the window handle and child controls are still released.
        Try
            ' disposing is False when the call comes from the finalizer, and then managed objects
            ' must not be touched. components can be Nothing if the form never created a
            ' container, hence the extra check.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base Form pick the same managed or unmanaged
            ' cleanup path as this override.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
