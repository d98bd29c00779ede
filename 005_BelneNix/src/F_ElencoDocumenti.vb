' Declares the controls of a Windows Forms window for filtering a list of documents: radio
' buttons, combo boxes, a text box, search buttons and export menu items. The constructor builds
' the controls through InitializeComponent before the form is used. The Dispose override releases
' the components container and then hands off to the base form.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_ElencoDocumenti
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets Handles clauses elsewhere in this partial class bind to these
    ''' controls' events.
    ''' </summary>
    Friend WithEvents Tutti As System.Windows.Forms.RadioButton
    Friend WithEvents SoloFatturati As System.Windows.Forms.RadioButton
    Friend WithEvents SoloNonFatturati As System.Windows.Forms.RadioButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxFatturato As System.Windows.Forms.GroupBox
    Friend WithEvents LabelCausale As System.Windows.Forms.Label
    Friend WithEvents Causale As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAltro As System.Windows.Forms.Label
    Friend WithEvents Altro As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCodiceDestinazione As System.Windows.Forms.Label
    Friend WithEvents CodiceDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CodiceVettore As System.Windows.Forms.ComboBox
    Friend WithEvents Vettore As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CercaAnagrafica As System.Windows.Forms.Button
    Friend WithEvents TipoDocumento As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportazioneStandard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsportazioneDatiAccompagnatori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CercaDestinazione As System.Windows.Forms.Button
    Friend WithEvents CercaRiferimento As System.Windows.Forms.Button
    Friend WithEvents CercaRigheDocumento As System.Windows.Forms.Button

    ''' <summary>
    ''' Private Booleans that start as False until code in the class assigns them.
    ''' </summary>
    Private NonFareSelectChangeCodiceDocumento As Boolean
    Private NonFareSelectChangeRagioneSociale As Boolean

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
        ' Try/Finally ensures the base form is disposed even if disposing the container throws.
        Try
            ' Components are released only on an explicit Dispose call, not from the finalizer,
            ' and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Releases the form's own resources, such as its window handle.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
