' A Windows Forms dialog class that owns its designer components and releases them on dispose. It
' declares labels, date text boxes, agent combo boxes and menu items, along with fixed column
' positions for two tabular data sets. It also holds form-level running totals, several Boolean
' flags and a DataTable that is created with the form. The constructor builds the controls through
' InitializeComponent.
Imports MySql.Data.MySqlClient

Imports System.Data.OleDb
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_SituazioneCompletaPagamentiDocumenti
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form dispose run even if releasing the component
        ' container throws, and the container is released only on an explicit dispose with a
        ' non-Nothing container.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelAlDocumento As System.Windows.Forms.Label
    Friend WithEvents LabelDalDocumento As System.Windows.Forms.Label
    Friend WithEvents Al As System.Windows.Forms.TextBox
    Friend WithEvents Dal As System.Windows.Forms.TextBox
    Friend WithEvents ResetDate As System.Windows.Forms.Button
    Friend WithEvents GroupBoxAgente As System.Windows.Forms.GroupBox
    Friend WithEvents PercentualeProvvigioneAgente As System.Windows.Forms.Label
    Friend WithEvents CodiceAgente As System.Windows.Forms.ComboBox
    Friend WithEvents Agente As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents VisualizzaSituazione As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Esporta As System.Windows.Forms.ToolStripMenuItem

    Private NonFareSelectedIndexChanged As Boolean

    ''' <summary>
    ''' These are zero-based column positions and they are not contiguous, for example 9, then 13,
    ''' then 15, so each value must match the real column order of the data it indexes.
    ''' </summary>
    Const NumeroColonnaTabellaDocumentiIndice As Integer = 0
    Const NumeroColonnaTabellaDocumentiTipoDocumento As Integer = 1
    Const NumeroColonnaTabellaDocumentiNumeroDocumento As Integer = 2
    Const NumeroColonnaTabellaDocumentiDataDocumento As Integer = 3
    Const NumeroColonnaTabellaDocumentiSerieDocumento As Integer = 4
    Const NumeroColonnaTabellaDocumentiRiferimento As Integer = 5
    Const NumeroColonnaTabellaDocumentiDataRiferimento As Integer = 6
    Const NumeroColonnaTabellaDocumentiNumeroRiferimento As Integer = 7
    Const NumeroColonnaTabellaDocumentiIndiceAnagrafica As Integer = 8
    Const NumeroColonnaTabellaDocumentiCodiceAnagrafica As Integer = 9
    Const NumeroColonnaTabellaDocumentiCodicePagamento As Integer = 13

    Const NumeroColonnaTabellaDocumentiDescrizioneAcconto As Integer = 15
    Const NumeroColonnaTabellaDocumentiImportoAcconto As Integer = 16
    Const NumeroColonnaTabellaDocumentiTotaleIva As Integer = 17
    Const NumeroColonnaTabellaDocumentiTotaleImponibile As Integer = 18

    ''' <summary>
    ''' These scadenze column positions continue at 22, 26 and 30 and must stay in step with that
    ''' column layout.
    ''' </summary>
    Const NumeroColonnaTabellaScadenzeIndiceDocumentoAssociato As Integer = 22

    Const NumeroColonnaTabellaScadenzeRiferimento As Integer = 26

    Const NumeroColonnaTabellaScadenzeTotaleImportoPagato As Integer = 30



    ''' <summary>
    ''' Because these totals are form-level fields, their values persist between method calls until
    ''' the code resets them.
    ''' </summary>
    Private TotaleAvereTMP As Double
    Private TotaleDareTMP As Double

    Private TotaleAvereSaldatoTMP As Double
    Private TotaleDareSaldatoTMP As Double

    Dim NonLanciareAggiorna As Boolean

    Private NonFareSelectChangeCodiceDocumento As Boolean

    ''' <summary>
    ''' The table is created when the form is constructed, so it is never Nothing and one instance
    ''' is shared across the form's methods.
    ''' </summary>
    Private DataTableTabellaPagamentiScadenze As System.Data.DataTable = New System.Data.DataTable()

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent has run, so this call must
    ''' come before any use of them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
