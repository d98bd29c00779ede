' Designer-side half of a form whose rows carry a code, description, unit, quantity, start and
' destination warehouse and a delete button. It declares the form's controls, a background worker,
' a save dialog and flags for tracking edits. The constructor builds the controls, and Dispose
' releases the component container before the base form.
Imports MySql.Data.MySqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class F_SpostamentoArticoli
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base form is disposed even if releasing the components throws.
        Try
            ' Components are released only on an explicit dispose, not from the finalizer, and
            ' only when the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelCampo4 As System.Windows.Forms.Label
    Friend WithEvents Campo4 As System.Windows.Forms.ComboBox
    Friend WithEvents LabelCampo3 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2 As System.Windows.Forms.Label
    Friend WithEvents LabelCampo1 As System.Windows.Forms.Label
    Friend WithEvents Campo3 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Campo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As Label
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    Dim Modificato As Boolean
    Dim RegistrazioneCompletata As Boolean

    Dim NonFareControlloEsistenzaArticoloRipetuto As Boolean
    Dim RimaniInCodice As Boolean
    Dim ValoreCellaRighe As String
    Dim CellaModificata As Boolean
    Dim RigaAttuale As Integer
    Dim NumeroRigheNonInseribili As Integer

    ''' <summary>
    ''' Fixed column positions 0 to 6, with the delete button last at 6.
    ''' </summary>
    Public Const NumColCodice = 0
    Public Const NumColDescrizione = 1
    Public Const NumColUM = 2
    Public Const NumColQta = 3

    Public Const NumColMagazzinoPartenza = 4
    Public Const NumColMagazzinoArrivo = 5

    Public Const NumColPulsanteCancella = 6

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
