' Declares the controls and private state for one part of a partial Windows Forms class. The
' controls are text boxes, combo boxes, check boxes, labels, group boxes, a tab page, a grid, a
' picture box and tool-strip menu items, and the class also holds a web-service proxy and an
' authentication object. Every control is Friend WithEvents, so other parts of the same class can
' attach event handlers with Handles clauses. Code elsewhere in the assembly can also reach the
' controls directly. The Boolean and String fields at the end start as False or Nothing until
' other parts of the class assign them.
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class F_EsportazioneInvioXML
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because each control field is WithEvents, assigning a different instance to it moves any
    ''' Handles-bound handlers to the new instance and detaches them from the old one; setting it to
    ''' Nothing leaves those handlers unattached.
    ''' </summary>
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents LabelRegimeFiscale As System.Windows.Forms.Label
    ''' <summary>
    ''' This grid is declared like the other controls; its columns and data source are not set here,
    ''' so any code that reads its cells depends on them being configured elsewhere first.
    ''' </summary>
    Friend WithEvents GrigliaCollegamentiRigheRiferimentiDocumenti As System.Windows.Forms.DataGridView
    Friend WithEvents DatiAccompagnatori As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxDatiAccompagnatori As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox25 As System.Windows.Forms.GroupBox
    Friend WithEvents IndiceVettore As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceVettore As System.Windows.Forms.TextBox
    Friend WithEvents NumeroIscrizioneAlboVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents PartitaIvaVettore As System.Windows.Forms.TextBox
    Friend WithEvents ProvinciaVettore As System.Windows.Forms.TextBox
    Friend WithEvents ComuneVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents CapVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents IndirizzoVettore As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents RagioneSocialeVettore As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents DescrizioneAutomezzo As System.Windows.Forms.TextBox
    Friend WithEvents Proprietario As System.Windows.Forms.TextBox
    Friend WithEvents Targa As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Modello As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents CodiceAutomezzo As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Porto As System.Windows.Forms.ComboBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents UMPeso As System.Windows.Forms.TextBox
    Friend WithEvents Peso As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Colli As System.Windows.Forms.TextBox
    Friend WithEvents Aspetto As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Causale As System.Windows.Forms.ComboBox
    Friend WithEvents OraInizioTrasporto As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents TrasportoAMezzoDi As System.Windows.Forms.ComboBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents DataInizioTrasporto As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Check boxes such as this one start unchecked unless their Checked property is set elsewhere,
    ''' so code that reads them before setup sees False.
    ''' </summary>
    Friend WithEvents ModelloX As System.Windows.Forms.CheckBox
    Friend WithEvents CodiceIvaDaUtilizzarePerEsportazioniRigheDescrittive As System.Windows.Forms.TextBox
    Friend WithEvents DicituraIvaAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents CodiceIvaAnagrafica As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmailCortesia As System.Windows.Forms.Label
    ''' <summary>
    ''' The proxy type is resolved as BelneNix.com.welretec, a namespace nested under
    ''' this project's root namespace, so renaming or regenerating that namespace breaks this
    ''' declaration and the one for Autentificazione together. Because it is declared WithEvents, a
    ''' Handles clause on LanvaNix_Hub1 follows whatever instance is assigned to this field.
    ''' </summary>
    Friend WithEvents LanvaNix_Hub1 As BelneNix.com.welretec.LanvaNix_Hub
    Friend WithEvents FatturaIntegrazione As System.Windows.Forms.CheckBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents RiferimentoAmministrazioneRighe As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Email As System.Windows.Forms.TextBox
    Friend WithEvents Telefono As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents ImmaginePallino As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' These menu items are WithEvents, so their Click events can be handled through Handles
    ''' clauses without explicit AddHandler calls.
    ''' </summary>
    Friend WithEvents Stampa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnteprimaCompatta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnteprimaCompleta As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A class-level Dim is Private, so these flags are visible only within this class, and each
    ''' Boolean starts as False when the form is created.
    ''' </summary>
    Dim NoGrigliaClick As Boolean
    Dim CaricaDatiAziendali As Boolean
    ''' <summary>
    ''' Unlike its neighbours, this flag is Public. Any code holding a reference to the form can
    ''' read or overwrite it.
    ''' </summary>
    Public ErroreCreazioneXML As Boolean
    Dim InvioFEAvvenutoConSuccesso As Boolean
    ''' <summary>
    ''' These String fields start as Nothing rather than an empty string. Code that calls instance
    ''' methods on them before they are assigned would throw a NullReferenceException.
    ''' </summary>
    Dim ProgressivoPrecedente As String
    Dim TipoDiPulsanteCliccato As String
    ''' <summary>
    ''' Created with the form, as in F_FEInviate and F_InviaFatturaXMLzalvoVo, so the send can fill
    ''' in the credentials. It is not WithEvents, so no Handles clause can bind to it.
    ''' </summary>
    Dim Autentificazione As New com.welretec.Auth
End Class
