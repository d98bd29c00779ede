' Designer-side part of a Windows Forms window: the constructor builds its controls, Dispose
' releases the component container, and the declared controls, running totals and flags are shared
' with the rest of the partial class.
Imports MySql.Data.MySqlClient
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_RegistroIva
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is released only on an explicit Dispose, where disposing is True, and
            ' only if the designer created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is still disposed even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents LabelCalcoli As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents CreditiDebitiPeriodiPrecedenti As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These Double totals start at zero and the Boolean flags at False until other code assigns
    ''' them.
    ''' </summary>
    Private TotaleADebitoTMP As Double
    Private TotaleACreditoTMP As Double
    Private NonEffettuareCarica As Boolean
    Private TotaleAcquistiTMP As Double
    Private TotaleVenditeTMP As Double
    Private TotaleCorrispettiviTMP As Double
    Private EsistenzaCorrispettivi As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents controls stay Nothing until it
    ''' creates them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
