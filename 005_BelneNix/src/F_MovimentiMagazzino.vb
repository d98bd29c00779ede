' Defines the designer half of a Windows Forms form, with a MySQL client namespace imported. The
' constructor builds the controls through InitializeComponent, and Dispose releases the component
' container before the base form disposes. The class also declares the form's controls and three
' private fields.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_MovimentiMagazzino
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Form still disposes if releasing the container
        ' throws.
        Try
            ' The container is only released on an explicit dispose, when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Campo5 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelNumeroLotto As System.Windows.Forms.Label
    Friend WithEvents NumeroLotto As System.Windows.Forms.TextBox
    Friend WithEvents TotaleScarichi As System.Windows.Forms.TextBox
    Friend WithEvents TotaleCarichi As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These fields start at False, 0.0 and 0 for each form instance.
    ''' </summary>
    Private AggiornareSaldoArticoli As Boolean
    Private SaldoAttualeArticolo As Double
    Private NumeroArticoliRiallineati As Integer

End Class
