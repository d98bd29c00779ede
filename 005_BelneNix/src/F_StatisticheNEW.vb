' Declares part of a Windows Forms window: the designer-style constructor and disposal logic, its
' controls, and several state fields shared with the rest of the partial class. The imports bring
' the MySQL client and the ActiveReports export namespaces into scope for the whole file. The
' constructor must build the controls before any other member uses them.
Imports MySql.Data.MySqlClient
Imports ActiveReports
Imports ActiveReports.Export.Html.v6
Imports ActiveReports.Export.Pdf
Imports ActiveReports.Export.Rtf.v6
Imports ActiveReports.Export.Text
Imports ActiveReports.Export.Xls.v6

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_StatisticheNEW
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent creates and wires every control; until it runs, each control field is
    ''' still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if releasing the component container throws.
        Try
            ' Only on explicit disposal, not finalization, and only if a container was ever
            ' created.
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
    ''' WithEvents lets Handles clauses elsewhere in the class attach to these controls; there are
    ''' nine combo boxes but only seven labels.
    ''' </summary>
    Friend WithEvents LabelCampo7Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo6Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo5Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo4Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo3Anagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelCampo2Anagrafiche As System.Windows.Forms.Label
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
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Booleans start as False and the Date at its minimum value until assigned.
    ''' </summary>
    Dim NonFareSelectChangeCodiceDocumentoUscita, NonFareSelectChangeCodiceDocumentoIngresso, EsistenzaDocumentiConRitenutaTMP As Boolean
    Dim DataPrimaDiAprire As Date
    Dim SituazioneCheckPrimaDiCliccare As Boolean
    Dim NonEseguireAggiorna, NonEseguireAggiornaPerLoad As Boolean
End Class
