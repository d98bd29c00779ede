' Defines the designer-managed half of a Windows Forms analysis form. The constructor builds the
' controls through InitializeComponent, and Dispose releases the components container. The form
' declares six combo box fields and a Boolean flag.
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Analisi
    Inherits System.Windows.Forms.Form

    Dim NonAggiornareGrigliaEGrafico As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because the WithEvents control fields stay Nothing until
    ''' it assigns them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the components throws.
        Try
            ' When disposing is False, the call came from the finalizer, so managed components are
            ' left alone.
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
    ''' WithEvents lets Handles clauses bind these combo boxes' events, and assigning a new control
    ''' moves the handlers to it.
    ''' </summary>
    Friend WithEvents Campo6Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo5Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo4Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo3Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1Anagrafiche As System.Windows.Forms.ComboBox
End Class
