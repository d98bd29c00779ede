Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_Configurazioni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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

    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents PasswordFE As System.Windows.Forms.TextBox
    Friend WithEvents CodiceClienteFE As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents GroupBox50 As System.Windows.Forms.GroupBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents ClausoleInterventi As System.Windows.Forms.TextBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents EmailAziendaleRicevuteInterventi As System.Windows.Forms.TextBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents PermessiCloudInterventiTipoVisualizzazioneCalendario As System.Windows.Forms.ComboBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxImpegnato As System.Windows.Forms.GroupBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents AbilitaGestioneImpegnato As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox51 As System.Windows.Forms.GroupBox
    Friend WithEvents PermessiCloudDocumenti As System.Windows.Forms.CheckBox
    Friend WithEvents PermessiCloudDocumentiSoloConsultazione As System.Windows.Forms.CheckBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents CodiceMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents Magazzino As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox52 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' All the Boolean fields below start as False when the form is built.
    ''' </summary>
    Private Modificato As Boolean
    Private RegistrazioneCompletata As Boolean

    ''' <summary>
    ''' Each NoGriglia flag is a plain field with no reset of its own. Once set, it keeps its value
    ''' until code assigns False again.
    ''' </summary>
    Private NoGrigliaClick As Boolean
    Private NoGrigliaUtentiMobiliClick As Boolean

    'serve ad individuare quando e' necessario caricare le font di esempio
    'in fase di apertura della maschera il caricamento non e' necessario 
    Private NonCaricareEsempiFont As Boolean

    Private NoGrigliaEnasarcoClick As Boolean

    'serve ad individuare quando combo incaricati va aggiornata
    Private AggiornaComboIncaricati As Boolean

    ' True from an Enter of TabUtenti to its Leave.
    Private FuocoInTabUtenti As Boolean
    ' Vero dall'Enter di TabUtentiMobili al suo Leave.
    Private EntratoInTabUtentiMobili As Boolean
End Class
