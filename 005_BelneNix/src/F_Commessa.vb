' Declares the designer-maintained part of a Windows Forms form. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container. The
' WithEvents fields hold the buttons, text boxes, labels, menu items, progress bar and picture
' boxes, so that other code of the class can handle their events with Handles clauses.
Imports System.Drawing.Imaging

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Commessa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because until it does every control field below is
    ''' Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Disposing is False when called from the finalizer, where managed objects must not be
            ' touched; components may still be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally, so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CercaArticolo As System.Windows.Forms.Button
    Friend WithEvents CodiceArticolo As System.Windows.Forms.TextBox
    Friend WithEvents ResetCodiceArticolo As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelAnnotazioni As System.Windows.Forms.Label
    Friend WithEvents LabelCodice As System.Windows.Forms.Label
    Friend WithEvents LabelMenuTitolo As System.Windows.Forms.Label
    Friend WithEvents ProgressBarMenu As System.Windows.Forms.ProgressBar
    Friend WithEvents MenuStrip2 As System.Windows.Forms.MenuStrip
    Friend WithEvents Chiudi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Allegati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImmagineAllegati1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineAllegati As System.Windows.Forms.PictureBox
    Friend WithEvents ResetSituazioneAl As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents SituazioneAl As System.Windows.Forms.TextBox

    Private NonAggiornareCommessa As Boolean

End Class
