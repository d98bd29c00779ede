' Partial form class holding the designer-managed control fields for this window, plus its
' constructor, disposal and a few form-level state fields. The constructor runs
' InitializeComponent. Dispose releases the designer's components container before handing off to
' the base Form. The control fields are declared WithEvents so handlers can attach to them with
' Handles clauses.
Imports VB = Microsoft.VisualBasic
Imports System.Environment 'COMPUTERNAME
Imports MySql.Data.MySqlClient
Imports System.Windows.Forms.DataVisualization.Charting 'Grafici
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_RaggruppamentoDocumenti
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls InitializeComponent, so code added after it can rely on whatever that method sets up.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes MyBase.Dispose run even if disposing the components container
        ' throws.
        Try
            ' Managed components are released only on an explicit Dispose, not when disposing is
            ' False; the null check covers a container that was never created.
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
    ''' With WithEvents, reassigning one of these fields moves any Handles-based event handlers from
    ''' the old control to the new one.
    ''' </summary>
    Friend WithEvents Causale As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LabelTelefonoDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelStatoDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelProvinciaDestinazione As System.Windows.Forms.Label
    Friend WithEvents RagioneSocialeDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents LabelComuneDestinazione As System.Windows.Forms.Label
    Friend WithEvents LabelCapDestinazione As System.Windows.Forms.Label
    Friend WithEvents ResetDestinazione As System.Windows.Forms.Button
    Friend WithEvents ProvinciaDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents LabelIndirizzoDestinazione As System.Windows.Forms.Label
    Friend WithEvents IndirizzoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents ComuneDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents CapDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents StatoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents TelefonoDestinazione As System.Windows.Forms.TextBox
    Friend WithEvents CaricaSoloPagamentiConfigurati As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Tipologia As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents RiportaDescrizioneIntervento As System.Windows.Forms.CheckBox
    Friend WithEvents ProponiMesePrecedente As System.Windows.Forms.CheckBox
    Friend WithEvents LabelInserisciTutti As System.Windows.Forms.LinkLabel
    Friend WithEvents CercaAnagrafica As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label

    Dim IndiceTMP As String

    ''' <summary>
    ''' These fields default to False and Nothing and are private to the class, because Dim at class
    ''' level declares Private fields.
    ''' </summary>
    Dim NonEffettuareSelectedIndexChangedTipologia As Boolean 'Evita di eseguire il SelectIndexChanged()
    Dim NonFareAggiornaGriglia As Boolean

End Class
