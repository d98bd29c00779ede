' Declares part of a Windows Forms form class: how it disposes of its components, the menu items,
' buttons, combo box, labels and text boxes it handles events from, three Boolean flags, a public
' query string, and a constructor. The constructor builds the controls, so it must finish before
' any control field is read.
Imports System.Text.StringBuilder
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Magazzino
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the components throws.
        Try
            ' When disposing is False, managed components are left alone. The components container
            ' can be Nothing, so it is checked first.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to these controls. Assigning a new object to a field
    ''' moves its handlers to that object.
    ''' </summary>
    Friend WithEvents NonMovimentareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScortaMinimaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImpostaQuantitàDiRiordinoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InserisciInTuttiIMagazziniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoArticolo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoloArticoliNonUtilizzatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TuttiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Etichette As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaListinoPrezzi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CercaAnagrafica As System.Windows.Forms.Button
    Friend WithEvents IndiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents LabelRagioneSociale As System.Windows.Forms.Label
    Friend WithEvents LabelCodiceAnagrafica As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents CodiceFiscale As System.Windows.Forms.TextBox
    Friend WithEvents PartitaIva As System.Windows.Forms.TextBox
    Friend WithEvents ResetRagioneSociale As System.Windows.Forms.Button
    Friend WithEvents RagioneSociale As System.Windows.Forms.TextBox
    Friend WithEvents InExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InTXTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModificaUbicazioneArticoliVisualizzatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Booleans start as False in Visual Basic, so each flag reads as cleared until code sets it.
    ''' </summary>
    Dim LoadEffettuato As Boolean
    Dim NoGrigliaClick As Boolean
    Dim TroppiArticoli As Boolean

    Dim NonFareSelectedIndexChangedMagazzini As Boolean

    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so callers can concatenate or compare it
    ''' without a null check.
    ''' </summary>
    Public Query As String = ""

    ''' <summary>
    ''' InitializeComponent must run here, since the control fields stay Nothing until it creates
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
