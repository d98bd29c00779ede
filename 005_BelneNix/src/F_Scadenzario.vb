' Declares the partial Windows Forms class for a form. Its constructor builds the controls through
' InitializeComponent, and its Dispose override frees the designer component container before the
' base form. It also declares the form's control fields and four private fields holding query text
' and two Boolean flags.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Scadenzario
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone; components is Nothing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base Dispose run even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these controls receive their events.
    ''' </summary>
    Friend WithEvents LabelCampo1Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents Campo9Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo8Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo7Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo6Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo5Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo4Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo3Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1Anagrafiche As System.Windows.Forms.ComboBox
    Friend WithEvents CercaAnagrafica As System.Windows.Forms.Button
    Friend WithEvents CodiceAnagrafica As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Cerca As System.Windows.Forms.Button
    Friend WithEvents ResetDalAl As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelID As System.Windows.Forms.Label
    Friend WithEvents IDRicerca As System.Windows.Forms.TextBox
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these Private; they start as Nothing and False until assigned.
    ''' </summary>
    Dim Query As String
    Dim QuerySelezioneGenerale As String
    Dim NoGrigliaClick As Boolean
    Dim NonRipristinareTopRow As Boolean

End Class
