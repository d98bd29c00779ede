' Declares part of a Windows Forms form class. Its constructor builds the designer controls, and
' its Dispose override releases the designer component container before the base form is disposed.
' It also holds three controls, named column positions and class-level flags and values that the
' class's other members share.
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_CreazioneMultiplaDocumenti
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' Components are released only on explicit disposal, and only when a container was
            ' created.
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
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control rewires
    ''' those handlers.
    ''' </summary>
    Friend WithEvents NonUtilizzareScontoCliente As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox

#Region "Variabili"
    ''' <summary>
    ''' Positions 0 to 9 run without gaps, while NumColIva jumps to 16.
    ''' </summary>
    Public Const NumColCodice = 0
    Public Const NumColDescrizione = 1
    Public Const NumColUM = 2
    Public Const NumColQta = 3
    Public Const NumColPrezzoUnitario = 4
    Public Const NumColScontoTEXT = 5
    Public Const NumColSconto1 = 6
    Public Const NumColSconto2 = 7
    Public Const NumColCodiceIva = 8
    Public Const NumColPrezzoTotale = 9
    Public Const NumColIva = 16

    ''' <summary>
    ''' Class-level Dim fields are private and start as False, 0 or Nothing until they are assigned.
    ''' </summary>
    Dim RimaniInCodice As Boolean
    Dim EscCliccatoInMagazzinoNonEseguireCellEndEdit As Boolean

    Dim CliccatoF4 As Boolean
    Dim ValoreCellaRighe As String
    Dim CellaModificata As Boolean
    Dim RigaInserimentoArticolo As Integer
    Dim ChiApreArticoli As String

    Dim NonFareCellEndEdit As Boolean
    Dim NonFareControlloEsistenzaArticoloRipetuto As Boolean

    Dim RigaAttuale As Integer

    Dim CliccatoF4TMP As Boolean
    Dim CodiceIvaTMP As String

    Dim NonFareSelectIndexChangedComboPrezziIvaInclusa As Boolean

    Dim Modificato As Boolean

    Dim NonFareSelectIndexChangedDocumenti As Boolean
#End Region

End Class
