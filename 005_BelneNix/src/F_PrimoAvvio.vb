' The partial class declares a Windows Forms form and carries the designer attribute, so this part
' holds the designer-managed half while the rest of the class lives in another partial declaration
' of the same name. It keeps a component container that is released through the overridden
' Dispose, declares every child control as a Friend WithEvents field, and ends with state fields
' for the form's own logic. Control fields start as Nothing, and the state fields take their type
' defaults until some code assigns them. The Public Boolean flags at the end are the only state
' fields that code outside the class can read or set.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class F_PrimoAvvio
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base class disposal still runs even if disposing the
        ' component container throws, so the form's window handle and controls are always
        ' released.
        Try
            ' Managed components are released only on an explicit Dispose call (disposing True),
            ' not during finalization, and only if the container was ever created; otherwise the
            ' call would fail on Nothing.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component registered in it, such as the
                ' timers, dialogs and image list, when they were added to it.
                components.Dispose()
            End If
        Finally
            ' Passing the same flag on lets the base Form run its own cleanup of child controls
            ' and the native handle for both the explicit and the finalizer path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes each control reachable from any code in the same assembly, and WithEvents lets
    ''' methods bind to its events with a Handles clause; reassigning the field moves those bindings
    ''' to the new instance.
    ''' </summary>
    Friend WithEvents GroupBoxInfoNews As System.Windows.Forms.GroupBox
    Friend WithEvents News As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' A BackgroundWorker runs its DoWork handler on a thread-pool thread; its ProgressChanged and
    ''' RunWorkerCompleted events are raised on the thread that started it when that thread has a
    ''' synchronization context, such as the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorkerCaricaDati As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' System.Windows.Forms.Timer raises Tick on the UI thread through the message loop, so its
    ''' handlers can touch controls directly, but a long handler blocks the interface.
    ''' </summary>
    Friend WithEvents TimerTooltipCloud As System.Windows.Forms.Timer
    Friend WithEvents TimerConnessioneDBCloudAttiva As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxMagazzino As System.Windows.Forms.GroupBox
    Friend WithEvents Magazzino As System.Windows.Forms.ComboBox
    Friend WithEvents CodiceMagazzino As System.Windows.Forms.ComboBox
    Friend WithEvents ImmagineAggiungiMagazzino As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The OpenFileDialog only returns a path chosen by the user; the field itself reads no file.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Despite the name, PanelInfo is a TabControl, and the TabPage fields that follow are the
    ''' pages it can host.
    ''' </summary>
    Friend WithEvents PanelInfo As System.Windows.Forms.TabControl
    Friend WithEvents TabPageDocumenti As System.Windows.Forms.TabPage
    Friend WithEvents TabPageScadenze As System.Windows.Forms.TabPage
    Friend WithEvents TabPageSottoscorta As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxInfoSottoScorta As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaSottoScorta As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxInfoScadenze As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaScadenze As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CreaOrdine As System.Windows.Forms.LinkLabel
    Friend WithEvents DeselTutti As System.Windows.Forms.LinkLabel
    Friend WithEvents SelTutti As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBoxInfoDocumenti As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaUltimiDocumenti As System.Windows.Forms.DataGridView
    Friend WithEvents TabPageMemo As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CreaMemo As System.Windows.Forms.LinkLabel
    Friend WithEvents GrigliaMemo As System.Windows.Forms.DataGridView
    Friend WithEvents SoloMemoEseguite As System.Windows.Forms.RadioButton
    Friend WithEvents SoloMemoDaEseguire As System.Windows.Forms.RadioButton
    Friend WithEvents TutteMemo As System.Windows.Forms.RadioButton
    Friend WithEvents ImmagineAllegato As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineAllegatoBianca As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineAllegatoBianca2 As System.Windows.Forms.PictureBox
    Friend WithEvents TabPageAutomezzi As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GrigliaScadenzeAutomezziAziendali As System.Windows.Forms.DataGridView
    Friend WithEvents Label34 As System.Windows.Forms.Label
    ''' <summary>
    ''' An ImageList keeps its images at one shared size and colour depth, so images taken from it
    ''' are scaled to those settings.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Home As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VenditeAcquisti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuovoDocumento As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StoricoDocumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientiFornitori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RiBa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistroLiquidazioneIva As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaSituazioneCompletaPagamentiDocumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProvvigioniAgenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElencoClientiFornitori As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsultaCommesse As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' ToolStripMenuItem2 is declared as a ToolStripSeparator, not a menu item, so it has no Click
    ''' behaviour of a menu entry.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RaggruppamentoDocumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StampaMultiplaDocumenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TabPageLavagna As System.Windows.Forms.TabPage
    Friend WithEvents GrigliaSezioni As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxSezioni As System.Windows.Forms.GroupBox
    Friend WithEvents ImmagineVuota As System.Windows.Forms.PictureBox
    Friend WithEvents ImmagineSezionePredefinita As System.Windows.Forms.PictureBox
    Friend WithEvents PersonalizzaSezioni As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrigliaInfoSoftware As System.Windows.Forms.DataGridView
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents PanelCorpo As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrElenchiPuntati As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrColore As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' ToolStripButton2 is declared as a ToolStripSeparator despite its name, so it only divides
    ''' groups of toolbar buttons.
    ''' </summary>
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tbrBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrItalic As System.Windows.Forms.ToolStripButton
    Friend WithEvents tbrUnderline As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' tbrOpzioniSelezionate is a ToolStripLabel, so it shows text and raises no button-style
    ''' Checked state.
    ''' </summary>
    Friend WithEvents tbrOpzioniSelezionate As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tbrFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Lavagna is a RichTextBox, so it can hold formatted text whose font, colour, alignment and
    ''' bullets are set on the current selection.
    ''' </summary>
    Friend WithEvents Lavagna As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' FontDialog and ColorDialog only return the user's choice; applying it to any text is left to
    ''' the code that shows them.
    ''' </summary>
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents LabelDataUltimaModificaLavagna As System.Windows.Forms.Label
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents VenditaAlBanco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TerminaSessioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Disconnetti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Licenza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RitenuteDAcconto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SollecitiPagamenti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriNuovoDocumentoIngressoSelezionato As System.Windows.Forms.Button
    Friend WithEvents NuovoDocumentoFornitore As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabPageDashboard As System.Windows.Forms.TabPage
    Friend WithEvents LucidatriceLPL80108StoricoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RiallineamentoGiacenzeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StrumentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MovimentiMagazzino As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RicercaLotti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpostamentoArticoli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvasioneArticoli As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MovimentiSeriale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElencoAllegati As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerFE As System.Windows.Forms.Timer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents AcquistaLicenza As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelAppuntamentoIntervento As System.Windows.Forms.Panel
    Friend WithEvents TimerMessaggi As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents LogoNoCloud As System.Windows.Forms.PictureBox
    Friend WithEvents LogoCloud As System.Windows.Forms.PictureBox
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelAggiornamentiConfigurazioni As System.Windows.Forms.Label
    Friend WithEvents LabelAggiornamentiAnagrafiche As System.Windows.Forms.Label
    Friend WithEvents LabelAggiornamentiArticoli As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelRinnovaLicenza As System.Windows.Forms.LinkLabel
    Friend WithEvents TimerPanelInfoVisibile As System.Windows.Forms.Timer
    Friend WithEvents BackupDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatisticheVelraRex As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A Boolean field starts as False, so NewsCaricata reads False until some code sets it.
    ''' </summary>
    Private NewsCaricata As Boolean
    ''' <summary>
    ''' Integer fields start at 0, so each saved first-row index points at row 0 until a value is
    ''' stored.
    ''' </summary>
    Private PrimaRigaVisualizzataScadenze As Integer
    Private PrimaRigaVisualizzataUltimiDocumenti As Integer
    ''' <summary>
    ''' Dim at class level declares a Private field, so this and the following Dim fields are just
    ''' as hidden as the Private ones above.
    ''' </summary>
    Dim PrimaRigaVisualizzataMemo As Integer
    ''' <summary>
    ''' A Color structure field starts at its default value, which equals Color.Empty, not a visible
    ''' colour such as black.
    ''' </summary>
    Dim ColorePulsantiMenu As System.Drawing.Color
    Dim NonEseguireDisegnaBordiPanel As Boolean
    Dim NonEseguireDisegnaBordiPanelAggiornamentoNecessario As Boolean
    Dim PaginaCaricata As Boolean
    Dim ConnessioneAdInternetNonRilevata As Boolean
    Dim CliccatoSuX As Boolean
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, so comparing them with = treats
    ''' Nothing and "" as equal, while calling a method on them throws.
    ''' </summary>
    Dim VisualizzaContrattoDiLicenza As String
    Dim CliccatoSuPredefinito As Boolean
    Dim TestoLavagnaTMP As String
    ''' <summary>
    ''' ValoreMassimoGrafico starts at 0.0 as a Double default.
    ''' </summary>
    Dim ValoreMassimoGrafico As Double
    Dim AcquistoAssistenzaTelefonicaAbilitato As String
    ''' <summary>
    ''' NumeroTentativiAggiornamentoNotifiche starts at 0 like every Integer field.
    ''' </summary>
    Dim NumeroTentativiAggiornamentoNotifiche As Integer
    ''' <summary>
    ''' These Boolean flags are Public, so any code holding a reference to the form can set or clear
    ''' them; each starts as False.
    ''' </summary>
    Public CaricaParametriInActivated As Boolean
    Public AggiornaSituazioneMagazziniInActivated As Boolean
    Public AggiornaSituazioneDocumentiInMenuInActivated As Boolean
    Public EseguiControlloPresenzaAppuntamentoOdiernoInActivated As Boolean
    Public AggiornaSituazioneSezioniInActivated As Boolean
    Public AggiornaSituazioneDashboardInActivated As Boolean
    Public AggiornaSituazioneAutomezziInActivated As Boolean
    Public AggiornaSituazioneDocumentiInActivated As Boolean
    Public AggiornaSituazioneMemoInActivated As Boolean
    Public AggiornaSituazioneScadenzeInActivated As Boolean
    Public AggiornaSituazioneSottoscortaInActivated As Boolean
End Class
