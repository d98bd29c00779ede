' Declares part of a Windows Forms form: fields for seven buttons, two picture boxes, a label and
' a menu item, plus private form-level flags and a query string, with no logic of its own.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Web.Mail
Imports BelneNix.ClsClient.Utility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_SchedaAnagrafica
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers for these controls attach through Handles clauses on the
    ''' field names.
    ''' </summary>
    Friend WithEvents ConfiguraCampo7 As Button
    Friend WithEvents ConfiguraCampo6 As Button
    Friend WithEvents ConfiguraCampo5 As Button
    Friend WithEvents ConfiguraCampo4 As Button
    Friend WithEvents ConfiguraCampo3 As Button
    Friend WithEvents ConfiguraCampo2 As Button
    Friend WithEvents ConfiguraCampo1 As Button
    Friend WithEvents ImmagineAllegati As PictureBox
    Friend WithEvents ImmagineAllegatiPresenti As PictureBox
    Friend WithEvents Label21 As Label
    Friend WithEvents Stampa As ToolStripMenuItem

    ''' <summary>
    ''' These Dim fields are private to the form; each Boolean starts as False and Query starts as
    ''' Nothing until assigned.
    ''' </summary>
    Dim Modificato As Boolean
    Dim RegistrazioneCompletata As Boolean
    Dim Query As String
    Dim NoMSGConfermaOperazione As Boolean
    Dim AnagraficaModificata As Boolean
    Dim AnagraficaCancellata As Boolean
    Dim AnagraficaCreata As Boolean
    Dim NonFareSelectChangeRagioneSociale As Boolean
    Dim FareSelectionChangeRagioneSociale As Boolean
    Dim ApertoFormQRCode As Boolean
    Dim AggiornaCombo As Boolean
    Dim NonFareCodiceBancaAssociataSelectedIndexChanged As Boolean

End Class
