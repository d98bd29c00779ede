' Declares the controls, a flag and scale constants of a Windows Forms window for configuring and
' printing labels. Its controls cover styling of a text row (font, size, bold, italic, colour) and
' print settings (printer, paper format and its code, print-area width and height, orientation).
' Labels are picked by name and index, and a preview is drawn from two PictureBoxes sized by text
' boxes. Menu items for new, save, delete, print and restoring defaults, plus the print and colour
' dialogs, are declared WithEvents so Handles clauses can bind to their events.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_StampaEtichetteNEWConfigurazione
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates every control assigned to the WithEvents fields, so it must run
    ''' before any of them is touched; until then they are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees the base Form releases its own resources even if disposing the
        ' component container throws.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True),
            ' not on the finalizer path, and only if the container was ever created.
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
    ''' Friend scope lets any code in the same assembly read and change these controls directly.
    ''' </summary>
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColoreRiga2 As System.Windows.Forms.Button
    Friend WithEvents GrassettoRiga2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FontRiga2 As System.Windows.Forms.ComboBox
    Friend WithEvents DimensioneRiga2 As System.Windows.Forms.ComboBox
    Friend WithEvents CorsivoRiga2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NumeroEtichetteDaStampare As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Stampante As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxNomeEtichetta As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents NomeEtichetta As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxFormatoCarta As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents FormatoCarta As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Verticale As System.Windows.Forms.RadioButton
    Friend WithEvents Orizzontale As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents AnteprimaBarcode As System.Windows.Forms.PictureBox
    Friend WithEvents Anteprima As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents AltezzaAnteprima As System.Windows.Forms.TextBox
    Friend WithEvents LarghezzaAnteprima As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Salva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cancella As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Nuova As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Indice As System.Windows.Forms.ComboBox
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodiceFormatoCarta As System.Windows.Forms.ComboBox
    Friend WithEvents AreaDiStampaWidth As System.Windows.Forms.ComboBox
    Friend WithEvents AreaDiStampaHeight As System.Windows.Forms.ComboBox
    Friend WithEvents ReimpostaConfirurazioniDefault As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A class-level Dim is Private and starts as False until code sets it.
    ''' </summary>
    Dim NonFareSelectChangeNomeEtichetta As Boolean

    ''' <summary>
    ''' Preview and print use separate factors (0.24 and 0.27), so changing one does not affect the
    ''' other; being Const, they are fixed at compile time.
    ''' </summary>
    Const ValoreMMPixelAnteprima As Double = 0.24
    Const ValoreMMPixelStampa As Double = 0.27
    Const ValoreCaratteriAnteprima As Double = 1.1

End Class
