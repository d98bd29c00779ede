' Partial Windows Forms class that declares the form's controls and four Boolean flags. The
' constructor builds the controls through InitializeComponent, and Dispose releases the component
' container before handing off to the base form.
Imports MySql.Data.MySqlClient
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_TabellaDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All control fields stay Nothing until InitializeComponent runs, so it must be called first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is released only on an explicit Dispose(True) call; when disposing is
            ' False, managed objects are left alone.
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
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new instance moves
    ''' the handlers to it.
    ''' </summary>
    Friend WithEvents TipoDocumentoFatturaElettronica As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Inserisci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancellaTipoDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents InformazioniNature As System.Windows.Forms.PictureBox
    Friend WithEvents GestibileDaAPP As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Class-level Dim fields are Private, and these Booleans start as False.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    Dim CliccatoSuPredefinito As Boolean
    Dim NonFareSelectedIndexChangedTipologia As Boolean
    Dim NonFareSelectedIndexChangedTipoFatturaElettronica As Boolean

End Class
